' Shows the features of one objective as a grid and as a 2048-pixel map centred on the objective,
' optionally laid over terrain tiles, and lets the user pick a target feature and change feature
' damage states. SelObjective (row in ObjectiveTable) and SelObj (row in ObjectDataEntries) must
' be set before the form loads. Load copies coordinate settings from fclsMain, works out the
' objective position in feet, fills the grid, draws the map, then starts a 30 ms timer that turns
' the mouse position into a feet offset and coordinates and hit-tests features. TgtBld, the
' target's index counted from FirstFeature, is set by the grid, its context menu and the popup
' list, and both FillDataGrid and DrawRecon highlight it. Damage states are packed two bits per
' feature in the objective's delta row; marking a feature destroyed or repaired spreads to
' neighbouring features whose Flags has the 2 bit set.
Imports System.IO

Public Class fclsFed
    Dim L As New F4Utils.CampLib
    Dim P As New clsPhyconst
    ''' <summary>
    ''' Turns feet positions into coordinate strings for the base label, the grid and the cursor
    ''' readout; it only matches fclsMain after Load copies the origin and terrain settings into it.
    ''' </summary>
    Dim objC As New clsCoordinates

    ''' <summary>
    ''' When True, the reload button is shown and hover text is prefixed with the feature data
    ''' index.
    ''' </summary>
    Dim blnDatabaseWork As Boolean = False

    ''' <summary>
    ''' Folder searched for DdsToBmp.exe before any terrain tile is drawn.
    ''' </summary>
    Public ProgramPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Objective position in feet; feature offsets and the cursor offset are added to it before
    ''' conversion to coordinates.
    ''' </summary>
    Public ObjX As Single
    Public ObjY As Single

    ''' <summary>
    ''' Row in ObjectiveDeltaTable holding this objective's packed feature states; -1 means no row,
    ''' so the grid shows no status and status changes are refused.
    ''' </summary>
    Private ObjDeltaRow As Integer
    ''' <summary>
    ''' First displayed grid row captured on right click, reselected by FillDataGrid after the grid
    ''' is rebuilt.
    ''' </summary>
    Private SelRow As Integer

    ''' <summary>
    ''' Target feature index counted from FirstFeature; -1 means no target.
    ''' </summary>
    Public TgtBld As Integer = -1
    Public SelObjective As Integer
    Public SelObj As Integer

    ''' <summary>
    ''' Feet per bitmap pixel; a feature offset of 1400 ft lands 100 px from the bitmap centre.
    ''' </summary>
    Private ScaleFact As Integer = 14

    Public CurPos As PointF
    ''' <summary>
    ''' Cursor offset from the objective in feet, with Y growing north; filled by SetPosLabels and
    ''' hit-tested by MouseContact.
    ''' </summary>
    Public CurFeet As PointF
    ''' <summary>
    ''' Together with fclsMain.SelectObj, makes hovering a feature open the selection list.
    ''' </summary>
    Public SelectTgt As Boolean

    ''' <summary>
    ''' Absolute feature number under the cursor, or -1; lsbSelect_MouseClick turns it into TgtBld.
    ''' </summary>
    Private CurContact As Integer

    Private Sub fclsFed_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Copies the origin, campaign size and terrain projection so objC conversions agree with
        ' the main form.
        Me.objC.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        Me.objC.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        Me.objC.CampW = fclsMain.CampW
        Me.objC.CampH = fclsMain.CampH
        Me.objC.EnableNewTerrain = fclsMain.g_bEnableNewTerrain
        Me.objC.TransverseMercatorMeta = fclsMain.TransverseMercatorMeta

        Dim Coord As String = ""
        Dim Nr As Integer
        Dim ObjNr As Integer
        Dim CheckNr As Integer
        Dim I As Integer
        Dim ObjText As String = ""

        ' Makes a zoom of 1 fit the whole 2048-pixel bitmap in the control; a 1024-pixel-wide
        ' control gives 0.5.
        fclsMain.ZoomLimit = Me.cntImageControl.Width / 2048
        fclsMain.ScreenWidth = Me.cntImageControl.Width

        If Me.blnDatabaseWork = True Then
            Me.btnReloadFedInfo.Visible = True
        Else
            Me.btnReloadFedInfo.Visible = False
        End If

        ' Name lookup depends on the objective file version: from 106 on the name is stored
        ' directly; older files use nameId, falling back to the parent objective's nameId when it
        ' is zero. Row 0 in an older file leaves the name empty.
        Nr = Me.SelObjective
        If fclsMain.intObjFileVer >= 106 Then
            ObjText = fclsMain.ObjectiveTable(Nr).CampName
        ElseIf Nr <> 0 Then
            CheckNr = fclsMain.ObjectiveTable(Nr).nameId
            If CheckNr = 0 Then
                ObjNr = fclsMain.GetObjNr(fclsMain.ObjectiveTable(Nr).parent)
                ObjText = fclsMain.ObjectsText(fclsMain.ObjectiveTable(ObjNr).nameId)
            Else
                ObjText = fclsMain.ObjectsText(CheckNr)
            End If
        End If

        ' entityType minus 100 indexes classTableEntries; its first three classInfo bytes give the
        ' type string tested below.
        I = fclsMain.ObjectiveTable(Nr).entityType - 100
        Dim SubClassName As String = Me.L.TypeToString(fclsMain.classTableEntries(I).vuClassData.classInfo_(0), fclsMain.classTableEntries(I).vuClassData.classInfo_(1), fclsMain.classTableEntries(I).vuClassData.classInfo_(2))

        ' Appends a kind suffix only when the name doesn't already contain a word that says it.
        If SubClassName = "Airbase" And InStr(ObjText, "Airstrip") = 0 And InStr(ObjText, "International") = 0 And InStr(ObjText, "Carrier") = 0 AndAlso InStr(ObjText, "Airbase") = 0 Then
            ObjText = ObjText & " Airbase"
        End If
        If SubClassName = "AirStrip" AndAlso (InStr(ObjText, "Strip") = 0 And InStr(ObjText, "strip") = 0 And InStr(ObjText, "Airfield") = 0) Then
            ObjText = ObjText & " Airstrip"
        End If
        Text = ObjText & " features"

        ' Newer builds and file versions hold the position in feet; otherwise x and y are
        ' kilometre cells, and +0.5 moves to the cell centre, so x = 10 becomes 10.5 km converted
        ' to feet.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20434 And fclsMain.intFileVer >= 103 Then
            ObjX = Math.Round(fclsMain.ObjectiveTable(Me.SelObjective).simPostion.x)
            ObjY = Math.Round(fclsMain.ObjectiveTable(Me.SelObjective).simPostion.y)
        Else
            ObjX = (fclsMain.ObjectiveTable(Me.SelObjective).x + 0.5F) * Me.P.KM_TO_FT
            ObjY = (fclsMain.ObjectiveTable(Me.SelObjective).y + 0.5F) * Me.P.KM_TO_FT
        End If
        ' FeetToCoordsBoth takes Y before X.
        Coord = Me.objC.FeetToCoordsBoth(Me.ObjY, Me.ObjX)
        Me.lblBaseCoordinates.Text = "N" & Me.objC.GetNorthDeg(Coord) & " E" & Me.objC.GetEastDeg(Coord)

        Me.lblNumFeatures.Text = "Num of Features: " & fclsMain.ObjectDataEntries(SelObj).Features

        ' Each opening resets zoom and pan to fixed values.
        fclsMain.MapZoom = 1.8
        fclsMain.MapPoint = New Point(512, 512)

        Me.cntImageControl.DrawingBoard1.Origin = fclsMain.MapPoint

        ' Must run before FillDataGrid, whose status column depends on ObjDeltaRow.
        FindObjDeltaRow()

        FillDataGrid()
        DrawRecon()

        ' The handler is added here rather than in the designer, so SetPosLabels runs every 30 ms
        ' while the form is open.
        Me.Timer1.Interval = 30
        AddHandler Me.Timer1.Tick, AddressOf SetPosLabels
        Me.Timer1.Start()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        CheckRwyCrater()
    End Sub

    Private Sub btnReloadFedInfo_Click(sender As Object, e As EventArgs) Handles btnReloadFedInfo.Click
        ' Reloads the feature data in the main form and redraws the map; the grid is not refilled.
        fclsMain.ReadFedInfo()
        DrawRecon()
    End Sub

    Private Sub btnReloadTiles_Click(sender As Object, e As EventArgs) Handles btnReloadTiles.Click
        DrawRecon()
    End Sub

    Private Sub chbShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowAll.CheckedChanged
        FillDataGrid()
        ' DrawRecon resets the board origin from MapPoint, so the current pan is saved first to
        ' keep the view in place.
        fclsMain.MapPoint = Me.cntImageControl.DrawingBoard1.Origin
        DrawRecon()
    End Sub

    Private Sub chbNr_CheckedChanged(sender As Object, e As EventArgs) Handles chbNr.CheckedChanged
        fclsMain.MapPoint = Me.cntImageControl.DrawingBoard1.Origin
        DrawRecon()
    End Sub

    Private Sub chbFill_CheckedChanged(sender As Object, e As EventArgs) Handles chbFill.CheckedChanged
        DrawRecon()
    End Sub

    Private Sub chbTiles_Click(sender As Object, e As EventArgs) Handles chbTiles.Click
        DrawRecon()
    End Sub

    Private Sub dgvFed_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvFed.MouseDoubleClick
        ' A left double-click on a cell makes that row the only selection; the absolute feature
        ' number in column 0 of the selected row is then matched against FirstFeature + t to set
        ' TgtBld.
        Dim hti As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
        Dim OptRow As String = ""
        Dim OptIRow As String = ""
        Dim Feat As Integer = -1
        If e.Button <> MouseButtons.Right Then
            If e.Button = MouseButtons.Left Then
                If hti.Type = DataGridViewHitTestType.Cell Then
                    If Me.dgvFed.Rows(hti.RowIndex).Selected = False Then
                        Me.dgvFed.ClearSelection()
                        Me.dgvFed.Rows(hti.RowIndex).Selected = True
                    End If
                End If
                Try
                    For I = 0 To Me.dgvFed.Rows.Count - 1
                        If Me.dgvFed.Rows(I).Selected = True Then
                            Me.dgvFed.CurrentCell = Me.dgvFed.Item(0, I)
                            OptRow = Me.dgvFed.CurrentCell.Value
                        End If
                    Next I
                Catch ex As Exception
                End Try
                ' If no feature matches, TgtBld keeps its old value. Other non-right buttons skip
                ' the match and only refresh grid and map.
                For t = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
                    If OptRow = fclsMain.ObjectDataEntries(SelObj).FirstFeature + t Then
                        Me.TgtBld = t
                        Exit For
                    End If
                Next t
            End If
            FillDataGrid()
            fclsMain.MapPoint = Me.cntImageControl.DrawingBoard1.Origin
            DrawRecon()
        End If
    End Sub

    Private Sub dgvFed_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvFed.MouseClick
        Dim hti As DataGridView.HitTestInfo = sender.HitTest(e.X, e.Y)
        If e.Button = MouseButtons.Right Then
            ' Remembers the scroll position, selects the row under the cursor and opens the
            ' context menu at the mouse.
            Me.SelRow = Me.dgvFed.FirstDisplayedScrollingRowIndex
            If hti.Type = DataGridViewHitTestType.Cell Then
                If Me.dgvFed.Rows(hti.RowIndex).Selected = False Then
                    Me.dgvFed.ClearSelection()
                    Me.dgvFed.Rows(hti.RowIndex).Selected = True
                End If
            End If
            cmsFed.Show(MousePosition)
        End If
    End Sub

    Private Sub cmsFed_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsFed.ItemClicked
        Dim OptText As String
        Dim OptRow As String = ""
        Dim Feat As Integer = -1
        Dim T As Integer

        For T = 0 To Me.dgvFed.Rows.Count - 1
            If Me.dgvFed.Rows(T).Selected = True Then
                Me.dgvFed.CurrentCell = Me.dgvFed.Item(0, T)
                OptRow = Me.dgvFed.CurrentCell.Value
            End If
        Next T

        ' Column 0 holds the absolute feature number, so subtracting FirstFeature gives the index
        ' used by the status bits.
        Dim StFeat As Integer = fclsMain.ObjectDataEntries(SelObj).FirstFeature
        Feat = OptRow - StFeat

        Dim I = Me.ObjDeltaRow
        OptText = e.ClickedItem.Text
        If OptText = "Set as Target" Then
            For T = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
                If OptRow = fclsMain.ObjectDataEntries(SelObj).FirstFeature + T Then
                    Me.TgtBld = T
                    Exit For
                End If
            Next T
        ElseIf OptText = "Set No Damage" Then
            ' Status codes follow StatusText: 0 no damage, 1 repaired, 2 damaged, 3 destroyed.
            ' Only the grid is refreshed afterwards, not the map.
            SetFeatureStatus(Feat, 0)
        ElseIf OptText = "Set Destroyed" Then
            SetFeatureStatus(Feat, 3)
        ElseIf OptText = "Set Damaged" Then
            SetFeatureStatus(Feat, 2)
        ElseIf OptText = "Set Repaired" Then
            SetFeatureStatus(Feat, 1)
        End If

        FillDataGrid()

    End Sub

    Private Sub lsbSelect_MouseLeave(sender As Object, e As EventArgs) Handles lsbSelect.MouseLeave
        Me.lsbSelect.Visible = False
    End Sub

    Private Sub lsbSelect_MouseHover(sender As Object, e As EventArgs) Handles lsbSelect.MouseHover
        ' Focus tries to move focus to the list and returns whether it succeeded; the list is
        ' hidden when it cannot take focus.
        If Me.lsbSelect.Focus = False Then
            Me.lsbSelect.Visible = False
        End If
    End Sub

    Private Sub lsbSelect_MouseClick(sender As Object, e As MouseEventArgs) Handles lsbSelect.MouseClick
        ' CurContact is absolute, so the loop finds its index counted from FirstFeature.
        For t = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
            If Me.CurContact = fclsMain.ObjectDataEntries(SelObj).FirstFeature + t Then
                Me.TgtBld = t
                Exit For
            End If
        Next
        Me.lsbSelect.Visible = False

        FillDataGrid()
        fclsMain.MapPoint = Me.cntImageControl.DrawingBoard1.Origin
        DrawRecon()
    End Sub

    Private Sub FillDataGrid()
        Me.dgvFed.Rows.Clear()


        Dim I, K, Nr As Integer
        Dim RowCount As Integer
        Dim FeatureNumber As Integer
        Dim FeatX As Single
        Dim FeatY As Single
        Dim Coord As String
        Dim North, East As String
        Dim Dmg As Integer
        Dim DmgText As String

        Dim Feat As Integer
        Dim Status As String

        ' Features with Value <= 0 are skipped unless Show All is checked.
        For I = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
            FeatureNumber = fclsMain.ObjectDataEntries(SelObj).FirstFeature + I
            If Me.chbShowAll.CheckState = 0 Then
                If fclsMain.FeatureEntryDataTable(FeatureNumber).Value <= 0 Then
                    GoTo Nxt
                End If
            End If
            ' Index points into classTableEntries, whose classInfo bytes give domain, class, type
            ' and mode text.
            Nr = fclsMain.FeatureEntryDataTable(FeatureNumber).Index
            Dim strDomain As String = Me.L.DomainToString(fclsMain.classTableEntries(Nr).vuClassData.classInfo_(0)) & " (" & fclsMain.classTableEntries(Nr).vuClassData.classInfo_(0) & ")"
            Dim strClass As String = Me.L.ClassToString(fclsMain.classTableEntries(Nr).vuClassData.classInfo_(1)) & " (" & fclsMain.classTableEntries(Nr).vuClassData.classInfo_(1) & ")"
            Dim strType As String = Me.L.TypeToString(fclsMain.classTableEntries(Nr).vuClassData.classInfo_(0), fclsMain.classTableEntries(Nr).vuClassData.classInfo_(1), fclsMain.classTableEntries(Nr).vuClassData.classInfo_(2))
            Dim strMode As String = Me.L.ModeToString(fclsMain.classTableEntries(Nr).vuClassData.classInfo_(5))

            ' Feature offsets are in feet relative to the objective, so they are added to
            ' ObjX/ObjY before conversion.
            FeatX = Me.ObjX + fclsMain.FeatureEntryDataTable(FeatureNumber).Offset.x
            FeatY = Me.ObjY + fclsMain.FeatureEntryDataTable(FeatureNumber).Offset.y

            Coord = Me.objC.FeetToCoordsBoth(FeatY, FeatX)
            North = Me.objC.GetNorthDeg(Coord)
            East = Me.objC.GetEastDeg(Coord)

            Status = ""
            Try
                ' A missing delta row or any failure while reading the bits leaves the status
                ' blank.
                If Me.ObjDeltaRow <> -1 Then
                    Feat = GetFeatureStatus(I)
                    Status = StatusText(Feat)
                End If
            Catch ex As Exception
                Status = ""
            End Try

            Dmg = fclsMain.FeatureEntryDataTable(FeatureNumber).Value
            DmgText = ValueText(Dmg)
            ' dataType of the class entry indexes FeatureDataEntries for the display name.
            K = fclsMain.classTableEntries(Nr).dataType
            Dim Name As String = L.FixName(New String(fclsMain.FeatureDataEntries(K).Name))
            ' Columns: feature number, name, north, east, facing, value, value band, status.
            dgvFed.Rows.Add(FeatureNumber, Name, North, East, fclsMain.FeatureEntryDataTable(FeatureNumber).Facing, fclsMain.FeatureEntryDataTable(FeatureNumber).Value, DmgText, Status)
            ' RowCount counts only rows actually added, so it indexes the row just added; the
            ' colour stays with the row when sorted below.
            If Me.TgtBld = I Then
                dgvFed.Rows(RowCount).DefaultCellStyle.BackColor = Color.LightGreen
            End If
            RowCount += 1
Nxt:
        Next I

        ' Sorting by feature number, highest first, happens after highlighting, so row positions
        ' change here.
        Me.dgvFed.Sort(Me.dgvFed.Columns(0), System.ComponentModel.ListSortDirection.Descending)

        ' Reselects by position; after a rebuild the row at SelRow may hold a different feature.
        If Me.dgvFed.Rows.Count > Me.SelRow Then
            Me.dgvFed.Rows(Me.SelRow).Selected = True
            Me.dgvFed.CurrentCell = Me.dgvFed.Rows(Me.SelRow).Cells(0)
        End If

        ' Index 0, -1 and 255 never scroll. If the target index exceeds the visible row count with
        ' Show All off, checking the box raises CheckedChanged, which refills the grid and
        ' redraws. With 40 features of which 10 are shown, TgtBld 25 checks Show All, and the
        ' refill then shows 40 rows and scrolls.
        If Me.TgtBld > 0 And Me.TgtBld <> 255 Then
            If Me.TgtBld > Me.dgvFed.RowCount Then
                If Me.chbShowAll.CheckState = 0 Then
                    Me.chbShowAll.CheckState = CheckState.Checked
                Else
                    ScrollToTgt()
                End If
            Else
                If Me.TgtBld < Me.dgvFed.RowCount Then
                    ScrollToTgt()
                End If
            End If
        End If
    End Sub

    Private Sub ScrollToTgt()
        ' Looks up the target by absolute feature number, since sorting broke the link between
        ' index and row.
        Dim Num As Integer = fclsMain.ObjectDataEntries(SelObj).FirstFeature + Me.TgtBld
        For R As Integer = 0 To Me.dgvFed.RowCount - 1
            If CInt(Me.dgvFed.Rows(R).Cells(0).Value) = Num Then
                Me.dgvFed.FirstDisplayedScrollingRowIndex = R
                Exit Sub
            End If
        Next R
    End Sub

    Private Sub DrawRecon()
        ' With no feature data loaded, the hover label and list are hidden and the map is left as
        ' it was.
        If fclsMain.numFed = 0 Then
            Me.lblInfo.Visible = False
            Me.lsbSelect.Visible = False
            Exit Sub
        End If

        Dim Nr As Integer
        Dim FeatureNumber As Integer
        Dim FeatX As Single
        Dim FeatY As Single
        Dim I As Integer
        Dim W As Integer
        Dim H As Integer
        Dim W2 As Integer
        Dim BPos As Point
        Dim VTypeNumber As Integer
        Dim ModeNumber As Integer
        Dim ParentNumber As Integer


        ' Bitmap side in pixels; its centre is the objective, and at 14 ft per pixel it spans
        ' 28672 ft.
        Dim CalcWidth As Integer = 2048

        Dim newBit As New Bitmap(CalcWidth, CalcWidth)
        If Me.chbTiles.Checked = True Then
            ' Tiles are drawn first so feature shapes land on top.
            newBit = Me.DrawBackground(newBit)
        End If
        Dim picDraw As Graphics = Graphics.FromImage(newBit)
        Dim fsize As Integer = 8
        Dim fsize2 As Integer = 10

        Dim dfont As Font = New Font("Arial", fsize, FontStyle.Regular)
        Dim dfont2 As Font = New Font("Arial", fsize2, FontStyle.Regular)

        Dim C1 As Color = Color.Black
        Dim C2 As Color = Color.Red
        Dim C3 As Color = Color.White

        Dim b As SolidBrush = New SolidBrush(C1)
        Dim b2 As SolidBrush = New SolidBrush(C2)

        Dim p As Pen = New Pen(C1, 4)
        Dim p2 As Pen = New Pen(C2, 4)

        Dim ptsP(3) As Point
        Dim BPosP(1) As Point
        Dim Wdt As Integer
        Dim Len As Integer

        For I = 0 To fclsMain.ObjectDataEntries(SelObj).Features - 1
            FeatureNumber = fclsMain.ObjectDataEntries(SelObj).FirstFeature + I

            ' Same Value filter as the grid, so map and grid show the same features.
            If Me.chbShowAll.CheckState = 0 Then
                Dim val As Integer = fclsMain.FeatureEntryDataTable(FeatureNumber).Value
                If val <= 0 Then
                    GoTo NextCount
                End If
            End If

            Nr = fclsMain.FeatureEntryDataTable(FeatureNumber).Index
            W2 = fclsMain.classTableEntries(Nr).dataType
            Dim Name As String = L.FixName(New String(fclsMain.FeatureDataEntries(W2).Name))

            ' Out-of-range class indexes get VTypeNumber -1, which still allows filling.
            If Nr >= 0 And Nr <= fclsMain.classTableEntries.Length Then
                VTypeNumber = fclsMain.classTableEntries(Nr).vuClassData.classInfo_(2)
                ParentNumber = fclsMain.classTableEntries(Nr).visType(0)
            Else
                VTypeNumber = -1
            End If

            ' Features flagged Ignore stay in the grid but are not drawn.
            If fclsMain.FeatureInfoTable(W2).Ignore = 1 Then
                GoTo NextCount
            End If
            ' Feet offset to pixels, moved to the bitmap centre and flipped in Y, since bitmap Y
            ' grows downward. Offset (1400, 700) ft gives x = 100 + 1024 = 1124 and y = 2048 - (50
            ' + 1024) = 974.
            FeatX = (fclsMain.FeatureEntryDataTable(FeatureNumber).Offset.x / Me.ScaleFact)
            FeatY = (fclsMain.FeatureEntryDataTable(FeatureNumber).Offset.y / Me.ScaleFact)

            FeatX = CSng(FeatX + (CalcWidth / 2))
            FeatY = CSng(FeatY + (CalcWidth / 2))
            FeatY = CalcWidth - FeatY

            BPos.X = CInt(FeatX)
            BPos.Y = CInt(FeatY)
            Dim misc = fclsMain.FeatureInfoTable(W2)
            Dim rot As Single = fclsMain.FeatureEntryDataTable(FeatureNumber).Facing


            Wdt = CInt(fclsMain.FeatureInfoTable(W2).Width / Me.ScaleFact)
            Len = CInt(fclsMain.FeatureInfoTable(W2).Lenght / Me.ScaleFact)

            ' Set to 1 here, so every drawn feature takes the rotated hitbox branch.
            ModeNumber = 1

            Dim R As Byte
            Dim G As Byte
            Dim Blue As Byte

            ' Colour is text "R,G,B". For "200,10,30", RedCut = 3 and GreenCut = 6, so Mid gives
            ' "200", "10" and "30". Any failure to parse, or fill unchecked, gives white.
            Dim ColorString As String = L.FixName(New String(fclsMain.FeatureInfoTable(W2).Color))
            ' In VB a string equals Nothing when it is empty too, so a blank colour becomes white.
            If ColorString = Nothing Then
                ColorString = "255,255,255"
            End If

            If chbFill.Checked = True Then
                Try
                    Dim RedCut As Integer = ColorString.IndexOf(","c)
                    Dim GreenCut As Integer = ColorString.IndexOf(","c, RedCut + 1)
                    Dim strR As String = Mid(ColorString, 1, RedCut)
                    Dim strG As String = Mid(ColorString, RedCut + 2, GreenCut - RedCut - 1)
                    Dim strB As String = Mid(ColorString, GreenCut + 2, ColorString.Length)
                    R = CByte(strR)
                    G = CByte(strG)
                    Blue = CByte(strB)
                Catch ex As Exception
                    R = 255
                    G = 255
                    Blue = 255
                End Try
            Else
                R = 255
                G = 255
                Blue = 255
            End If

            C3 = Color.FromArgb(CInt(R), CInt(G), CInt(Blue))
            Dim bFill As SolidBrush = New SolidBrush(C3)

            ' W and H size only the ellipse branch; Size values outside 0 to 4 keep the previous
            ' feature's size, and Shape 0 forces 1 by 1.
            If (fclsMain.FeatureInfoTable(W2).Size = 0) Then
                W = 2
                H = 2
            ElseIf (fclsMain.FeatureInfoTable(W2).Size = 1) Then
                W = 3
                H = 3
            ElseIf (fclsMain.FeatureInfoTable(W2).Size = 2) Then
                W = 6
                H = 6
            ElseIf (fclsMain.FeatureInfoTable(W2).Size = 3) Then
                W = 8
                H = 8
            ElseIf (fclsMain.FeatureInfoTable(W2).Size = 4) Then
                W = 10
                H = 10
            End If

            If (fclsMain.FeatureInfoTable(W2).Shape = 0) Then
                W = 1
                H = 1
            End If

            ' The target is drawn with the red pen and red label, all others in black.
            If TgtBld = I Then
                If ModeNumber = 0 Then
                    picDraw.DrawRectangle(p2, FeatX - 1, FeatY - 1, 1, 1)
                ElseIf ModeNumber = 1 Then
                    ' CreateHitbox builds the box around (0,0). Translate is prepended by default,
                    ' so points are first moved to BPos and then rotated about BPos by the facing
                    ' in degrees.
                    Dim path As Drawing2D.GraphicsPath = CreateHitbox(BPos, ParentNumber)
                    Dim matrix As New Drawing2D.Matrix()
                    matrix.RotateAt(rot, BPos, Drawing2D.MatrixOrder.Append)
                    matrix.Translate(BPos.X, BPos.Y)
                    path.Transform(matrix)
                    If Me.chbFill.Checked = True Then
                        ' Fill is skipped for type value 30; the outline is always drawn.
                        If VTypeNumber <> 30 Then
                            picDraw.FillPath(bFill, path)
                        End If
                    End If
                    picDraw.DrawPath(p2, path)
                    path.Dispose()
                    matrix.Dispose()
                ElseIf ModeNumber = 2 Then
                    picDraw.DrawEllipse(p2, FeatX - W, FeatY - H, W * 2, H * 2)
                ElseIf ModeNumber = 3 Then
                    picDraw.DrawLine(p2, FeatX - 6, FeatY - 6, FeatX + 6, FeatY + 6)
                    picDraw.DrawLine(p2, FeatX - 6, FeatY + 6, FeatX + 6, FeatY - 6)
                End If
                If chbNr.Checked = True Then
                    picDraw.DrawString(Name, dfont, b2, FeatX + 4, FeatY - 6)
                End If
            Else
                If ModeNumber = 0 Then
                    picDraw.DrawRectangle(p, FeatX - 1, FeatY - 1, 1, 1)
                ElseIf ModeNumber = 1 Then
                    Dim path As Drawing2D.GraphicsPath = CreateHitbox(BPos, ParentNumber)
                    Dim matrix As New Drawing2D.Matrix()
                    matrix.RotateAt(rot, BPos, Drawing2D.MatrixOrder.Append)
                    matrix.Translate(BPos.X, BPos.Y)
                    path.Transform(matrix)
                    If Me.chbFill.Checked = True Then
                        If VTypeNumber <> 30 Then
                            picDraw.FillPath(bFill, path)
                        End If
                    End If
                    picDraw.DrawPath(p, path)
                    path.Dispose()
                    matrix.Dispose()

                ElseIf ModeNumber = 2 Then
                    picDraw.DrawEllipse(p, FeatX - W, FeatY - H, W * 2, H * 2)
                    picDraw.FillEllipse(bFill, FeatX - W, FeatY - H, W * 2, H * 2)
                ElseIf ModeNumber = 3 Then
                    picDraw.DrawLine(p, FeatX - 6, FeatY - 6, FeatX + 6, FeatY + 6)
                    picDraw.DrawLine(p, FeatX - 6, FeatY + 6, FeatX + 6, FeatY - 6)
                End If
                If chbNr.Checked = True Then
                    picDraw.DrawString(Name, dfont, b, FeatX + 4, FeatY - 6)
                End If
            End If
            bFill.Dispose()
NextCount:
        Next I
        ' GDI objects are released here, once per redraw, since DrawRecon runs on every checkbox
        ' change.
        picDraw.Dispose()
        dfont.Dispose()
        dfont2.Dispose()
        b.Dispose()
        b2.Dispose()
        p.Dispose()
        p2.Dispose()

        Me.cntImageControl.BackgroundImage = newBit
        ' The drawing board keeps its own copy and disposes its previous one, so newBit can go.
        newBit.Dispose()
        ' Screen zoom is MapZoom times ZoomLimit, for example 1.8 × 0.5 = 0.9.
        Me.cntImageControl.ZoomFactor = fclsMain.MapZoom * fclsMain.ZoomLimit
        Me.cntImageControl.DrawingBoard1.Origin = fclsMain.MapPoint
    End Sub

    Private Function CreateHitbox(Center As Point, ParentNr As Integer) As Drawing2D.GraphicsPath
        Dim Hitbox As New Drawing2D.GraphicsPath()
        Dim MaxX, MinX As Single
        Dim MaxY, MinY As Single
        ' Bounds may be stored reversed, so each pair is ordered before scaling to pixels.
        If fclsMain.HDRTable.Parents(ParentNr).maxX >= fclsMain.HDRTable.Parents(ParentNr).minX Then
            MaxX = (fclsMain.HDRTable.Parents(ParentNr).maxX / Me.ScaleFact)
            MinX = (fclsMain.HDRTable.Parents(ParentNr).minX / Me.ScaleFact)
        Else
            MaxX = (fclsMain.HDRTable.Parents(ParentNr).minX / Me.ScaleFact)
            MinX = (fclsMain.HDRTable.Parents(ParentNr).maxX / Me.ScaleFact)
        End If
        If fclsMain.HDRTable.Parents(ParentNr).maxY >= fclsMain.HDRTable.Parents(ParentNr).minY Then
            MaxY = (fclsMain.HDRTable.Parents(ParentNr).maxY / Me.ScaleFact)
            MinY = (fclsMain.HDRTable.Parents(ParentNr).minY / Me.ScaleFact)
        Else
            MaxY = (fclsMain.HDRTable.Parents(ParentNr).minY / Me.ScaleFact)
            MinY = (fclsMain.HDRTable.Parents(ParentNr).maxY / Me.ScaleFact)
        End If
        ' X is negated and then used as screen Y, while model Y becomes screen X. With X from -140
        ' to 280 and Y from -70 to 70 ft, the corners are (5,10), (5,-20), (-5,-20) and (-5,10): a
        ' box 10 px wide and 30 px tall.
        MaxX = MaxX * (-1)
        MinX = MinX * (-1)

        Dim NewPointTL As PointF = New PointF()
        NewPointTL.Y = MinX
        NewPointTL.X = MaxY
        Dim NewPointTR As PointF = New PointF()
        NewPointTR.Y = MaxX
        NewPointTR.X = MaxY
        Dim NewPointBL As PointF = New PointF()
        NewPointBL.Y = MaxX
        NewPointBL.X = MinY
        Dim NewPointBR As PointF = New PointF()
        NewPointBR.Y = MinX
        NewPointBR.X = MinY

        ' Four lines join the corners into a closed loop that FillPath and DrawPath can use.
        Hitbox.AddLine(NewPointTL, NewPointTR)
        Hitbox.AddLine(NewPointTR, NewPointBL)
        Hitbox.AddLine(NewPointBL, NewPointBR)
        Hitbox.AddLine(NewPointBR, NewPointTL)
        Return Hitbox
    End Function

    Private Function DrawBackground(newBit As Bitmap) As Bitmap
        ' Tiles come from converting .dds textures, so without DdsToBmp.exe the bitmap is returned
        ' unchanged.
        If File.Exists(ProgramPath & "\DdsToBmp.exe") = False Then
            MessageBox.Show("Can't find DdsToBmp.exe" & vbNewLine & "Make sure it is located in the same directory as this tool.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return newBit
        End If
        Dim picDraw As Graphics = Graphics.FromImage(newBit)

        Dim B As Bitmap
        Dim pCenterX As Single
        Dim pCenterY As Single
        Dim bScaleH As Single = P.FEET_PER_KM / 2
        Dim bScaleW As Single = P.FEET_PER_KM / 2
        Dim nOffsetX As Integer
        Dim nOffsetY As Integer
        Dim nScaleW As Integer
        Dim nScaleH As Integer

        Dim O As Integer
        Dim Q As Integer

        ' Draws a 9 × 9 block of kilometre tiles around the objective's cell, offsets -4 to 4 in
        ' each axis.
        For O = -4 To 4
            For Q = -4 To 4
                pCenterX = fclsMain.ObjectiveTable(Me.SelObjective).x + O
                pCenterY = fclsMain.ObjectiveTable(Me.SelObjective).y + Q

                ' Each tile is one kilometre in feet divided by 14 pixels wide. Subtracting half a
                ' tile centres the objective's own tile on the bitmap, and Q is subtracted because
                ' north is up.
                nOffsetX = CInt((newBit.Width / 2) - (bScaleW / 14) + ((P.FEET_PER_KM / 14) * O))
                nOffsetY = CInt((newBit.Height / 2) - (bScaleH / 14) - ((P.FEET_PER_KM / 14) * Q))
                nScaleW = CInt(P.FEET_PER_KM / 14)
                nScaleH = CInt(P.FEET_PER_KM / 14)
                B = LoadTile(CInt(pCenterX), CInt(pCenterY))

                If B Is Nothing Then
                Else

                    ' One extra pixel each way covers seams between tiles from rounding; a missing
                    ' tile leaves its square empty.
                    picDraw.DrawImage(B, nOffsetX, nOffsetY, nScaleW + 1, nScaleH + 1)
                    B.Dispose()

                End If
            Next Q
        Next O
        picDraw.Dispose()
        Return newBit
    End Function

    Private Function LoadTile(ByVal X As Integer, ByVal Y As Integer) As Bitmap

        ' Temporary memory bitmap for function result
        Dim memBitmap As Bitmap = Nothing
        Dim fullPath As String
        ' Establish the full path name of the tile file
        Dim fileName As String = GetTileName(X, Y)
        ' With no tileSet name the default texture folder is used.
        If fclsMain.tileSet <> "" Then
            fullPath = fclsMain.terraindir & "texture\texture_" & fclsMain.tileSet & "\" & fileName
        Else
            fullPath = fclsMain.terraindir & "texture\texture\" & fileName
        End If

        ' Read and load the bitmap when the file exists
        If File.Exists(fullPath & ".dds") Then
            ' Needs the .dds source, a successful GetDDSTexture call and the converted .bmp under
            ' Textures\<theater>; otherwise Nothing is returned.
            If fclsMain.GetDDSTexture(fullPath) Then
                Dim local_file As String
                local_file = fclsMain.ProgramPath & "\Textures\" & fclsMain.CampaignTable(0).TheaterName & "\" & fileName & ".bmp"
                If File.Exists(local_file) Then
                    Try
                        ' Create a memory bitmap
                        Dim tBitmap As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(local_file)))
                        If Not (tBitmap Is Nothing) Then
                            memBitmap = CType(tBitmap.Clone(), Bitmap)
                        End If
                        tBitmap.Dispose()
                    Catch bx As Exception
                    End Try
                End If
            End If
        End If
        Return memBitmap
    End Function
    Private Function GetTileName(ByVal X As Integer, ByVal Y As Integer) As String

        Dim red As Integer, green As Integer, blue As Integer, light As Integer

        ' Centre on centre of tile that is nearest to X
        Dim Xcenter As Single = (X + 0.5F) * P.KM_TO_FT
        Dim Ycenter As Single = (Y + 0.5F) * P.KM_TO_FT

        ' GetTileInfo takes Y before X; green selects the texture set and blue the tile within it.
        fclsMain.GetTileInfo(CInt(Ycenter), CInt(Xcenter), red, green, blue, light)

        ' Use the information about the tile to obtain the tile name
        If green < fclsMain.textureSet.Length Then

            Return System.IO.Path.GetFileNameWithoutExtension(fclsMain.textureSet(green).Tiles(blue).tName)

        End If

        ' This name goes through the same file check in LoadTile.
        Return "Error in Tileset"

    End Function

    Private Function GetCorner(Corner As Integer, Center As Point, hdg As Integer, Lenght As Integer, Width As Integer) As Point
        Dim BPos As Point
        Dim HdgRad As Single

        ' Corners of a Width × Length box rotated by hdg degrees about Center. With Center (0,0),
        ' hdg 0, Length 20 and Width 10, corners 1 to 4 are (5,10), (-5,10), (-5,-10) and (5,-10);
        ' any other Corner returns (0,0).
        HdgRad = Me.P.DTR * hdg
        If Corner = 1 Then
            BPos.X = CInt(Center.X + ((Width / 2) * Math.Cos(HdgRad)) - ((Lenght / 2) * Math.Sin(HdgRad)))
            BPos.Y = CInt(Center.Y + ((Lenght / 2) * Math.Cos(HdgRad)) + ((Width / 2) * Math.Sin(HdgRad)))
        ElseIf Corner = 2 Then
            BPos.X = CInt(Center.X - ((Width / 2) * Math.Cos(HdgRad)) - ((Lenght / 2) * Math.Sin(HdgRad)))
            BPos.Y = CInt(Center.Y + ((Lenght / 2) * Math.Cos(HdgRad)) - ((Width / 2) * Math.Sin(HdgRad)))
        ElseIf Corner = 3 Then
            BPos.X = CInt(Center.X - ((Width / 2) * Math.Cos(HdgRad)) + ((Lenght / 2) * Math.Sin(HdgRad)))
            BPos.Y = CInt(Center.Y - ((Lenght / 2) * Math.Cos(HdgRad)) - ((Width / 2) * Math.Sin(HdgRad)))
        ElseIf Corner = 4 Then
            BPos.X = CInt(Center.X + ((Width / 2) * Math.Cos(HdgRad)) + ((Lenght / 2) * Math.Sin(HdgRad)))
            BPos.Y = CInt(Center.Y - ((Lenght / 2) * Math.Cos(HdgRad)) + ((Width / 2) * Math.Sin(HdgRad)))
        End If
        Return BPos
    End Function

    Private Function BuildingSize(Fed As Integer) As Size
        ' Default 4 × 4, with fixed sizes for listed values; 174 and 175 share one size.
        Dim BSize As Size
        BSize.Width = 4
        BSize.Height = 4
        Select Case Fed
            Case 3
                BSize.Width = 8
                BSize.Height = 8
            Case 64
                BSize.Width = 30
                BSize.Height = 60
            Case 94
                BSize.Width = 40
                BSize.Height = 80
            Case 170
                BSize.Width = 20
                BSize.Height = 240
            Case 171
                BSize.Width = 20
                BSize.Height = 290
            Case 172
                BSize.Width = 20
                BSize.Height = 240
            Case 174 To 175
                BSize.Width = 30
                BSize.Height = 300
            Case 205
                BSize.Width = 10
                BSize.Height = 16
            Case 244
                BSize.Width = 20
                BSize.Height = 30
            Case 317
                BSize.Width = 10
                BSize.Height = 16
            Case 332
                BSize.Width = 30
                BSize.Height = 20
            Case 340
                BSize.Width = 30
                BSize.Height = 30
            Case 341
                BSize.Width = 20
                BSize.Height = 30
            Case 344
                BSize.Width = 20
                BSize.Height = 25
            Case 365
                BSize.Width = 20
                BSize.Height = 20
            Case 367
                BSize.Width = 20
                BSize.Height = 460
            Case 368
                BSize.Width = 20
                BSize.Height = 160
            Case 406
                BSize.Width = 20
                BSize.Height = 20
            Case 619
                BSize.Width = 12
                BSize.Height = 25
            Case 653
                BSize.Width = 10
                BSize.Height = 10
            Case 654
                BSize.Width = 10
                BSize.Height = 10
        End Select
        Return BSize
    End Function

    Private Function ValueText(Value As Integer) As String
        Dim Text As String
        ' Bands: below 10 Very Low, below 25 Low, below 40 Medium, below 50 High, otherwise Very
        ' High. So 24 is Low, 40 High and 50 Very High; negatives are Very Low.
        If Value < 10 Then
            Text = "Very Low"
        ElseIf Value < 25 Then
            Text = "Low"
        ElseIf Value < 40 Then
            Text = "Medium"
        ElseIf Value < 50 Then
            Text = "High"
        Else
            Text = "Very High"
        End If
        Return Text
    End Function

    Private Function GetFeatureStatus(f As Integer) As Integer
        ' Each fStatus entry packs four 2-bit states. For f = 9, I = 2, f becomes 1 and the shift
        ' is 2, so bits 2–3 of fStatus(2) are returned. The result is masked to 0–3.
        Dim I = f \ 4

        f -= I * 4
        Return (fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(I) >> ((f * 2) And 7)) And 3
    End Function

    Private Sub SetFeatureStatus(f As Integer, n As Integer)
        Dim I As Integer = f \ 4

        ' Without a delta row there is nowhere to store the bits, so the change is refused with a
        ' message.
        If ObjDeltaRow = -1 Then
            MessageBox.Show("Objective not found in the ObjetiveDelta list, can't change the status for now")
            Exit Sub
        End If
        ' An unchanged state does nothing, which also ends neighbour propagation.
        If GetFeatureStatus(f) <> n Then
            ' Only destroyed (3) and repaired (1) spread, and only from a feature whose Flags has
            ' the 2 bit set. Neighbours are handled before this feature's own bits are written;
            ' from = f stops them calling back.
            If n = 3 OrElse n = 1 Then
                If (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) <> 0 Then
                    Me.ObjectiveClass_SetFeatureStatus(f - 1, n, f)
                End If
                If (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) <> 0 Then
                    Me.ObjectiveClass_SetFeatureStatus(f + 1, n, f)
                End If
            End If
            ' Clears the feature's two bits and writes n. For f = 9 and n = 3, fStatus(2) has mask
            ' 1100 binary cleared and then set.
            f -= (I * 4)

            fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(I) = (fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(I) And Not (3 << ((f * 2)))) Or (n << ((f * 2)))
        End If

    End Sub

    ''' <summary>
    ''' Recursive step for neighbour propagation. from is the feature that called it, so the chain
    ''' runs outward in one direction only. The chain stops where Flags bit 2 is clear, the status
    ''' already equals n, or f lies outside the objective's features.
    ''' </summary>
    Private Sub ObjectiveClass_SetFeatureStatus(f As Integer, n As Integer, from As Integer)
        Dim I As Integer = f \ 4
        ' f is counted from FirstFeature, so this keeps the chain inside the objective's features.
        If f < 0 OrElse f >= fclsMain.ObjectDataEntries(SelObj).Features Then Exit Sub

        ' Starting at 5 from 4 with 5 flagged, the chain tries only 6. It then continues to 7
        ' while each feature reached is flagged and has a different state.
        If GetFeatureStatus(f) <> n Then
            If n = 3 OrElse n = 1 Then
                If from <> f - 1 AndAlso (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) <> 0 Then
                    Me.ObjectiveClass_SetFeatureStatus(f - 1, n, f)
                End If
                If from <> f + 1 AndAlso (fclsMain.FeatureEntryDataTable(fclsMain.ObjectDataEntries(SelObj).FirstFeature + f).Flags And 2) <> 0 Then
                    Me.ObjectiveClass_SetFeatureStatus(f + 1, n, f)
                End If
            End If
            ' Same two-bit packing as SetFeatureStatus.
            f -= (I * 4)

            fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(I) = (fclsMain.ObjectiveDeltaTable(ObjDeltaRow).fStatus(I) And Not (3 << ((f * 2)))) Or (n << ((f * 2)))
        End If
    End Sub

    Private Function StatusText(Status As Integer) As String
        Dim Text As String = ""
        ' GetFeatureStatus masks to 0–3, so NO_DAMAGE comes only from other callers' values.
        Select Case Status
            Case 0
                Text = ""
            Case 1
                Text = "REPAIRED"
            Case 2
                Text = "DAMAGED"
            Case 3
                Text = "DESTROYED"
            Case Else
                Text = "NO_DAMAGE"
        End Select
        Return Text
    End Function

    Public Sub SetPosLabels()
        Dim X As Double
        Dim Y As Double
        Dim Coord As String
        Dim North As String
        Dim East As String
        ' Mouse pixels divided by zoom give bitmap pixels. Adding MapPoint and subtracting 1024
        ' gives the offset from the objective, times 14 ft, with Y negated for north-up. Zoom 0.9,
        ' mouse (450,90) and MapPoint (512,512) give (-12,-412) px, so CurFeet is (-168, 5768).
        Dim MapZoom = fclsMain.MapZoom * fclsMain.ZoomLimit
        Dim MapStartX As Integer
        Dim MapStartY As Integer
        MapStartX = fclsMain.MousePos.X / MapZoom
        MapStartY = fclsMain.MousePos.Y / MapZoom
        Dim Xcenter As Integer = ((fclsMain.MapPoint.X + MapStartX) - (2048 \ 2))
        Dim Ycenter As Integer = ((fclsMain.MapPoint.Y + MapStartY) - (2048 \ 2))
        Me.CurFeet.X = CSng(Xcenter * Me.ScaleFact)
        Me.CurFeet.Y = CSng((Ycenter * Me.ScaleFact) * -1)

        Me.lblFeet.Text = "X: " & Me.CurFeet.X & " Y: " & Me.CurFeet.Y

        X = Me.ObjX + Me.CurFeet.X
        Y = Me.ObjY + Me.CurFeet.Y

        Coord = Me.objC.FeetToCoordsBoth(Y, X)
        North = Me.objC.GetNorthDeg(Coord)
        East = Me.objC.GetEastDeg(Coord)

        Me.lblCurCoord.Text = "N " & North & " - E " & East

        ' Hit-testing runs on every timer tick, after CurFeet is updated.
        MouseContact()
    End Sub

    Private Sub MouseContact()
        Dim X As Integer
        Dim Y As Integer
        Dim F As Integer
        Dim N As Integer
        Dim O As Integer
        Dim T As Integer

        Dim Text As String = ""

        lblIgnore.Text = ""

        ' A feature matches when the cursor is within 100 ft of its offset on both axes; the first
        ' match in feature order wins.
        For F = 0 To fclsMain.ObjectDataEntries(Me.SelObj).Features - 1
            N = fclsMain.ObjectDataEntries(Me.SelObj).FirstFeature + F
            ' Reset on each pass, so CurContact is -1 unless the loop exits on a match.
            Me.CurContact = -1
            If Me.CurFeet.X >= fclsMain.FeatureEntryDataTable(N).Offset.x - 100 And Me.CurFeet.X <= fclsMain.FeatureEntryDataTable(N).Offset.x + 100 Then
                If Me.CurFeet.Y >= fclsMain.FeatureEntryDataTable(N).Offset.y - 100 And Me.CurFeet.Y <= fclsMain.FeatureEntryDataTable(N).Offset.y + 100 Then
                    O = fclsMain.FeatureEntryDataTable(N).Index
                    T = fclsMain.classTableEntries(O).dataType
                    If Me.blnDatabaseWork = True Then
                        Text = T & " " & Me.L.FixName(New String(fclsMain.FeatureDataEntries(T).Name))
                    Else
                        Text = Me.L.FixName(New String(fclsMain.FeatureDataEntries(T).Name))
                    End If

                    Me.CurContact = N
                    ' The selection list opens before the Ignore check, so ignored features can
                    ' still open it.
                    If fclsMain.SelectObj = True AndAlso Me.SelectTgt = True Then
                        ShowSelectList()
                    End If

                    ' With Ignore checked, flagged features are passed over and the search goes on
                    ' to the next feature.
                    If Me.chbIgnore.Checked = True Then
                        If fclsMain.FeatureInfoTable(T).Ignore = 1 Then
                            GoTo Skip
                        End If
                    End If
                    Me.Cursor = Cursors.Hand
                    ' The label sits 10 px up and left of the cursor and stays hidden while the
                    ' selection list is open.
                    X = fclsMain.MousePos.X - 10
                    Y = fclsMain.MousePos.Y - 10
                    Me.lblInfo.Location = New System.Drawing.Point(X, Y)
                    Me.lblInfo.Text = Text
                    Me.lblInfo.Visible = True
                    If Me.lsbSelect.Visible = True Then
                        Me.lblInfo.Visible = False
                    Else
                        Me.lblInfo.Visible = True
                    End If
                    Exit Sub
                End If
            End If
Skip:
        Next F

        ' With nothing under the cursor, selection mode ends and the hover label and hand cursor
        ' are cleared.
        fclsMain.SelectObj = False
        Me.lblInfo.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowSelectList()
        Dim lsbSelectPos As Point
        ' The list opens 10 px right of the cursor so it doesn't cover the hovered feature.
        lsbSelectPos.X = fclsMain.MousePos.X + 10
        lsbSelectPos.Y = fclsMain.MousePos.Y
        Me.lsbSelect.Location = lsbSelectPos
        Me.lsbSelect.Visible = True
    End Sub
End Class
