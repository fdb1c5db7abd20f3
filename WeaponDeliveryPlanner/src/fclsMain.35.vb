' Turns the map shown in cntMap into image files, paints threat rings, steerpoints and route lines
' onto map bitmaps, and fills the package element checkboxes. SaveMap builds a flight folder from
' the data card, can ask for a file name through sfdMAP, takes a cropped copy from CreateSaveMap,
' and writes it in the format the file extension picks. DrawMapPpt and DrawMapLine draw onto the
' bitmap they receive and return that same object. Both turn Falcon X/Y positions into pixels
' through FeetPerPixel and CampH, and both take pen widths and the FontSize field from blnLargeMap
' and MapZoom. With blnMapBuilding set, both leave only small markers instead of the full symbols.
' setPackageSelection reads cntDataCard.Packages and FlightTable(SelFlightNr), so a mission and a
' flight must be loaded before it is called.
Option Strict Off
Option Explicit On
Imports System.IO
Imports BMSUtils
' SaveMap / CreateSaveMap, DrawMapPpt / DrawMapLine and setPackageSelection (older copies stand in
' flcsMain.10.vb, flcsMain.28.vb and flcsMain.30.vb, out of the build).
Partial Public Class fclsMain

    ''' <summary>
    ''' Saves the current map view and returns the path it wrote. It returns an empty string when
    ''' the dialog is cancelled, when the extension is not .bmp, .jpg or .png, or when nothing was
    ''' written. With Location True the user picks the name in sfdMAP; with False the default path
    ''' is used without asking.
    ''' </summary>
    Function SaveMap(ByVal Location As Boolean) As String

        Dim file As String = ""
        Dim extension As String
        Dim MyTile As Bitmap
        Dim sdResult As DialogResult

        ' With no callsign on the data card, only the dialog default is set and file stays empty.
        ' A call with Location False then finds no extension and returns an empty string without
        ' writing anything.
        If cntDataCard.lblCallsign1.Text = "" Then
            sfdMAP.FileName = ProgramPath & "\SavedMaps\MAP"
        Else
            ' The folder path nests as DataCards, then mission, then package, then callsign, and
            ' each level is checked and created in turn. Creation failures are swallowed here; a
            ' missing folder then shows up as an exception in MyTile.Save, which the catch below
            ' reports.
            cntDataCard.MissionDir = ProgramPath & "\DataCards\" & cntDataCard.strMission
            cntDataCard.PackageDir = cntDataCard.MissionDir & "\" & SelPackageName
            cntDataCard.FlightDir = cntDataCard.PackageDir & "\" & cntDataCard.lblCallsign1.Text

            If Not System.IO.Directory.Exists(cntDataCard.MissionDir) Then
                Try
                    System.IO.Directory.CreateDirectory(cntDataCard.MissionDir)
                Catch ex As Exception
                End Try
            End If

            If Not System.IO.Directory.Exists(cntDataCard.PackageDir) Then
                Try
                    System.IO.Directory.CreateDirectory(cntDataCard.PackageDir)
                Catch ex As Exception
                End Try
            End If

            If Not System.IO.Directory.Exists(cntDataCard.FlightDir) Then
                Try
                    System.IO.Directory.CreateDirectory(cntDataCard.FlightDir)
                Catch ex As Exception
                End Try
            End If

            sfdMAP.InitialDirectory = cntDataCard.FlightDir
            ' The default name is the callsign plus "_Map.jpg", so callsign "Viper1" gives
            ' ...\Viper1\Viper1_Map.jpg. file takes the same path, so a save without the dialog
            ' writes a JPEG there.
            sfdMAP.FileName = cntDataCard.FlightDir & "\" & cntDataCard.lblCallsign1.Text & "_Map.jpg"
            file = cntDataCard.FlightDir & "\" & cntDataCard.lblCallsign1.Text & "_Map.jpg"
        End If

        If Location Then
            sfdMAP.Title = "Save Map"
            sfdMAP.Filter = "(*.jpg)|*.jpg|(*.png)|*.png"
            sdResult = sfdMAP.ShowDialog

            ' Any result other than OK, such as Cancel, leaves before any drawing or saving.
            If sdResult = DialogResult.OK Then
                file = sfdMAP.FileName
            Else
                Return ""
            End If
        End If

        ' GetExtension keeps the leading dot and the letter case, so the tests below match only
        ' lowercase ".bmp", ".jpg" and ".png". A name ending in ".JPG" returns an empty string.
        extension = Path.GetExtension(file)

        Try
            MyTile = CreateSaveMap()

            ' Nothing from CreateSaveMap means there was no map image or the crop failed. Control
            ' then skips the save and falls through to the notice below.
            If Not IsNothing(MyTile) Then
                If extension = ".bmp" Then
                    MyTile.Save(file, Drawing.Imaging.ImageFormat.Bmp)
                    Return file
                ElseIf extension = ".jpg" Then
                    MyTile.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
                    Return file
                ElseIf extension = ".png" Then
                    MyTile.Save(file, Drawing.Imaging.ImageFormat.Png)
                    Return file
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error while creating the MAP." & vbCrLf & "MAP not saved.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached only when no Save ran, because every successful save returns earlier. This path
        ' therefore always returns the empty string.
        MessageBox.Show(file & " saved", "Message", MessageBoxButtons.OK)
        Return ""

    End Function

    ''' <summary>
    ''' Performs the same save for a path chosen by the caller, with no folders built and no dialog
    ''' shown. The return follows the same rules: the path on success, otherwise an empty string.
    ''' </summary>
    Function SaveMap(ByVal FileName As String) As String

        Dim extension As String
        Dim MyTile As Bitmap

        extension = Path.GetExtension(FileName)

        Try
            MyTile = CreateSaveMap()

            If Not IsNothing(MyTile) Then
                If extension = ".bmp" Then
                    MyTile.Save(FileName, Drawing.Imaging.ImageFormat.Bmp)
                    Return FileName
                ElseIf extension = ".jpg" Then
                    MyTile.Save(FileName, Drawing.Imaging.ImageFormat.Jpeg)
                    Return FileName
                ElseIf extension = ".png" Then
                    MyTile.Save(FileName, Drawing.Imaging.ImageFormat.Png)
                    Return FileName
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error while creating the MAP." & vbCrLf & "MAP not saved.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        MessageBox.Show(FileName & " saved", "Message", MessageBoxButtons.OK)
        Return ""

    End Function

    ''' <summary>
    ''' Returns a new bitmap holding the part of cntMap.Image that is in view, or Nothing when there
    ''' is no image or the crop fails. The caller owns the returned bitmap.
    ''' </summary>
    Function CreateSaveMap() As System.Drawing.Bitmap

        If cntMap.Image Is Nothing Then
            Return Nothing
        End If

        ' zF relates the control's width to bitThrMap's width, and sF, equal to zF / ZoomFactor,
        ' scales the full image down to the visible size. For example, a control 800 wide over a
        ' 1600-wide bitThrMap gives zF 0.5; with ZoomFactor 1, sF is 0.5, so a 1600×1200 image
        ' gives cw 800 and ch 600.
        Dim zF As Double = cntMap.Width / bitThrMap.Width

        Dim cp As Point = cntMap.Origin
        Dim cw As Integer
        Dim ch As Integer

        Dim sF As Double = 1 / (cntMap.ZoomFactor / zF)

        cw = CInt(cntMap.Image.Width * sF)
        ch = CInt(cntMap.Image.Height * sF)

        Try
            ' Cropping works on a copy, so the displayed Image is neither cloned nor disposed
            ' here.
            Dim bmp As Bitmap = New Bitmap(cntMap.Image)
            Dim target As Bitmap
            ' The rectangle starts at cntMap.Origin. If it reaches past the image edges, Clone
            ' throws, and the catch below makes the method return Nothing.
            Dim rect As New Rectangle(cp.X, cp.Y, cw, ch)

            ' Clone a portion of the Bitmap object.
            target = bmp.Clone(rect, bmp.PixelFormat)

            ' Copies the cropped region into a separate bitmap of the same size, so both
            ' intermediate bitmaps can be disposed before returning.
            Dim tar As Bitmap = New Bitmap(target, cw, ch)

            bmp.Dispose()
            target.Dispose()

            Return tar
        Catch ex As Exception

        End Try

        Return Nothing

    End Function

    ''' <summary>
    ''' Paints threat rings, site markers and labels for each enabled layer onto Map and returns the
    ''' same bitmap. Each table-driven layer follows one pattern: skip rows with Used = 1, look up a
    ''' range from the row's Code through GetSAMName and GetSAMRng, convert position and range to
    ''' pixels, then draw a ring, a centre dot and the code label.
    ''' </summary>
    Private Function DrawMapPpt(ByVal Map As Bitmap) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)

        ' trbFill.Value becomes the alpha of every translucent fill colour, so this slider sets
        ' how much of the map shows through the rings. FromArgb needs the value to lie between 0
        ' and 255.
        Dim lngFill As Integer = trbFill.Value

        Dim clrFriendlySearchRadar As Color = Color.Yellow
        Dim clrTransparentFriendlySearchRadar As Color = Color.FromArgb(lngFill, Color.Yellow)
        Dim clrEnemySearchRadar As Color = Color.Red
        Dim clrTransparentEnemySearchRadar As Color = Color.FromArgb(lngFill, Color.Red)
        Dim clrCheatTextNoSpot As Color = Color.Magenta
        Dim clrCheatTextOnMove As Color = Color.LightGreen
        Dim clrCheatTextInVisible As Color = Color.LightGray
        Dim clrSam As Color = Color.Green
        Dim clrTransparentSam As Color = Color.FromArgb(lngFill, Color.Green)
        Dim clrTransparentCheat As Color = Color.FromArgb(lngFill, clrCheatTextInVisible)
        Dim clrSamDef As Color = Color.Blue
        Dim clrTransparentSamDef As Color = Color.FromArgb(lngFill, Color.Blue)
        Dim clrFriendlySam As Color = Color.Purple
        Dim clrTransparentFriendlySam As Color = Color.FromArgb(lngFill, 170, 0, 255)

        Dim b_friendlySearchRadar As SolidBrush = New SolidBrush(clrFriendlySearchRadar)
        Dim b_tSearchRadar As SolidBrush = New SolidBrush(clrTransparentFriendlySearchRadar)

        Dim b_enemySearchRadar As SolidBrush = New SolidBrush(clrEnemySearchRadar)
        Dim b_tenemySearchRadar As SolidBrush = New SolidBrush(clrTransparentEnemySearchRadar)

        Dim b_cheatNoSpot As SolidBrush = New SolidBrush(clrCheatTextNoSpot)
        Dim b_cheatOnMove As SolidBrush = New SolidBrush(clrCheatTextOnMove)
        Dim b_tsamPpt As SolidBrush = New SolidBrush(clrTransparentSam)
        Dim b_cheatPpt As SolidBrush = New SolidBrush(clrTransparentCheat)
        Dim b_samDefPpt As SolidBrush = New SolidBrush(clrSamDef)
        Dim b_tsamDefPpt As SolidBrush = New SolidBrush(clrTransparentSamDef)
        Dim b_FriendlySam As SolidBrush = New SolidBrush(clrFriendlySam)
        Dim b_tFriendlySam As SolidBrush = New SolidBrush(clrTransparentFriendlySam)

        Dim p_friendlySearchRadar As Pen = New Pen(clrFriendlySearchRadar, 2)
        Dim p_enemySearchRadar As Pen = New Pen(clrEnemySearchRadar, 2)
        
        Dim p_cheatNoSpot As Pen = New Pen(clrCheatTextNoSpot, 2)
        Dim p_cheatOnMove As Pen = New Pen(clrCheatTextOnMove, 2)
        Dim p_samPpt As Pen = New Pen(clrSam, 2)
        Dim p_cheatPpt As Pen = New Pen(clrCheatTextInVisible, 2)
        Dim p_samDefPpt As Pen = New Pen(clrSamDef, 2)
        Dim p_FriendlySam As Pen = New Pen(clrFriendlySam, 2)

        ' Pen widths and the FontSize field depend on map size and zoom. A large map gets width 6
        ' and size 28 at MapZoom below 2, width 4 and size 12 below 3, and width 2 and size 10
        ' otherwise; a normal map gets 3/14, 2/12 and 1/10. FontSize is a field, so it keeps the
        ' last value set here.
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
                p_enemySearchRadar.Width = 6
                p_friendlySearchRadar.Width = 6
                p_cheatNoSpot.Width = 6
                p_cheatOnMove.Width = 6
                p_samDefPpt.Width = 6
                p_samPpt.Width = 6
                p_FriendlySam.Width = 6
            ElseIf MapZoom < 3 Then
                FontSize = 12
                p_enemySearchRadar.Width = 4
                p_friendlySearchRadar.Width = 4
                p_cheatNoSpot.Width = 4
                p_cheatOnMove.Width = 4
                p_samDefPpt.Width = 4
                p_samPpt.Width = 4
                p_FriendlySam.Width = 4
            Else
                FontSize = 10
                p_enemySearchRadar.Width = 2
                p_friendlySearchRadar.Width = 2
                p_cheatNoSpot.Width = 2
                p_cheatOnMove.Width = 2
                p_samDefPpt.Width = 2
                p_samPpt.Width = 2
                p_FriendlySam.Width = 2
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                p_enemySearchRadar.Width = 3
                p_friendlySearchRadar.Width = 3
                p_cheatNoSpot.Width = 3
                p_cheatOnMove.Width = 3
                p_samDefPpt.Width = 3
                p_samPpt.Width = 3
                p_FriendlySam.Width = 3
            ElseIf MapZoom < 3 Then
                FontSize = 12
                p_enemySearchRadar.Width = 2
                p_friendlySearchRadar.Width = 2
                p_cheatNoSpot.Width = 2
                p_cheatOnMove.Width = 2
                p_samDefPpt.Width = 2
                p_samPpt.Width = 2
                p_FriendlySam.Width = 2
            Else
                FontSize = 10
                p_enemySearchRadar.Width = 1
                p_friendlySearchRadar.Width = 1
                p_cheatNoSpot.Width = 1
                p_cheatOnMove.Width = 1
                p_samDefPpt.Width = 1
                p_samPpt.Width = 1
                p_FriendlySam.Width = 1
            End If
        End If

        Dim drawFontLight As Font = New Font("GenericSansSerif", FontSize, FontStyle.Regular)
        Dim drawFontBold As Font = New Font("GenericSansSerif", FontSize, FontStyle.Bold)
        ' The rounded point size serves as a rough per-character width for centring labels. For
        ' example, code "SA-6" at size 12 gives TextLen 4 / 2 × 12 = 24, so the label starts 24
        ' pixels left of the site and 5 pixels below it.
        Dim TextSizeInPoints As Integer = System.Math.Round(drawFontLight.SizeInPoints)

        Dim ppt As Point = New Point
        Dim ppl As Point = New Point
        Dim nme As Point = New Point
        Dim fns As Point = New Point
        Dim snr As Point = New Point
        Dim sos As Point = New Point
        Dim fsr As Point = New Point

        Dim y As Integer
        Dim x As Integer
        Dim RngStr As String
        Dim RngInPts As Double
        Dim SamName As String
        Dim Rect As New Rectangle
        Dim d As Integer
        Dim TextLen As Integer

        ' The recon layer walks only the first nmbOfPPT rows of tblAF_PPT and draws them in
        ' yellow.
        If blnRecon = True Then
            For n As Integer = 0 To nmbOfPPT - 1
                If tblAF_PPT(n).Used = 1 Then GoTo skipThisOne1
                y = tblAF_PPT(n).FalconY
                x = tblAF_PPT(n).FalconX
                RngStr = tblAF_PPT(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                ' FalconX / FeetPerPixel yields a Double, which is rounded to the nearest whole
                ' pixel when stored back in the Integer x; halves go to the even number.
                x = x / FeetPerPixel
                ' As for airports and steerpoints, larger FalconY means higher on the map, so it
                ' is flipped against CampH and becomes the pixel row, while FalconX becomes the
                ' pixel column. After these lines x holds the column and y the row. With CampH
                ' 1,000,000, FeetPerPixel 500, FalconY 400,000 and FalconX 250,000, the point
                ' lands at column 500, row 1200.
                y = (CampH - y) / FeetPerPixel
                ' d is the ring radius in pixels: the looked-up range divided by FeetPerPixel. The
                ' square from (x-d, y-d) with side 2d centres the ellipse on the site, so a range
                ' of 60,000 at 500 FeetPerPixel gives d 120 and a 240-pixel circle.
                d = RngInPts / FeetPerPixel
                ' While blnMapBuilding is set, only a tiny outlined square marks the site, with no
                ' ring and no label.
                If Not blnMapBuilding Then
                    ppl.X = x - d
                    ppl.Y = y - d
                    Rect = New Rectangle(ppl.X, ppl.Y, d * 2, d * 2)
                    g.FillEllipse(b_tSearchRadar, Rect)
                    g.DrawEllipse(p_friendlySearchRadar, Rect)
                    ' A black 2-pixel square with the coloured 1-pixel fill inside it forms the
                    ' centre dot, so the site stays visible even when the ring fill is faint.
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_friendlySearchRadar, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_friendlySearchRadar, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_enemySearchRadar, x - 1, y - 1, 1, 1)
                End If
skipThisOne1:
            Next n
        End If

        If chbSearch.Checked = True Then
            ' The loop counts from nmbOfEnemySearchRadar rather than the table length, so only
            ' that many leading rows are drawn. With zero, the range 0 To -1 runs no passes.
            For n As Integer = 0 To nmbOfEnemySearchRadar - 1
                If nmbOfEnemySearchRadar = 0 Then Exit For
                If tblEnemySearchRadar(n).Used = 1 Then GoTo skipThisOne2
                y = tblEnemySearchRadar(n).FalconY
                x = tblEnemySearchRadar(n).FalconX
                RngStr = tblEnemySearchRadar(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                ' chbSearchLarge triples the looked-up range before conversion, so 60,000 becomes
                ' 180,000, a radius of 360 pixels at 500 FeetPerPixel.
                If chbSearchLarge.Checked Then RngInPts *= 3
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    nme.X = x - d
                    nme.Y = y - d
                    Rect = New Rectangle(nme.X, nme.Y, d * 2, d * 2)
                    g.FillEllipse(b_tFriendlySam, Rect)
                    g.DrawEllipse(p_FriendlySam, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_FriendlySam, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_FriendlySam, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_FriendlySam, x - 1, y - 1, 1, 1)
                End If
skipThisOne2:
            Next n
        End If

        ' The cheat tables are walked over their full Length. The no-spot layer fills with opaque
        ' magenta and the on-move layer with opaque light green.
        If chbCheatSamNoSpot.Checked = True Then
            For n As Integer = 0 To tblCheat_PptNoSpot.Length - 1
                If tblCheat_PptNoSpot.Length = 0 Then Exit For
                If tblCheat_PptNoSpot(n).Used = 1 Then GoTo skipThisOne3
                y = tblCheat_PptNoSpot(n).FalconY
                x = tblCheat_PptNoSpot(n).FalconX
                RngStr = tblCheat_PptNoSpot(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    sos.X = x - d
                    sos.Y = y - d
                    Rect = New Rectangle(sos.X, sos.Y, d * 2, d * 2)
                    g.FillEllipse(b_cheatNoSpot, Rect)
                    g.DrawEllipse(p_cheatNoSpot, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_cheatNoSpot, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_cheatNoSpot, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_cheatNoSpot, x - 1, y - 1, 1, 1)
                End If
skipThisOne3:
            Next n
        End If

        If chbCheatSamOnMove.Checked = True Then
            For n As Integer = 0 To tblCheat_PptOnMove.Length - 1
                If tblCheat_PptOnMove.Length = 0 Then Exit For
                If tblCheat_PptOnMove(n).Used = 1 Then GoTo skipThisOne4
                y = tblCheat_PptOnMove(n).FalconY
                x = tblCheat_PptOnMove(n).FalconX
                RngStr = tblCheat_PptOnMove(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    fns.X = x - d
                    fns.Y = y - d
                    Rect = New Rectangle(fns.X, fns.Y, d * 2, d * 2)
                    g.FillEllipse(b_cheatOnMove, Rect)
                    g.DrawEllipse(p_cheatOnMove, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_cheatOnMove, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_cheatOnMove, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_cheatOnMove, x - 1, y - 1, 1, 1)
                End If
skipThisOne4:
            Next n
        End If

        ' The in-active layer fills with the translucent light grey brush, so unlike the two
        ' layers above, the map shows through its rings.
        If chbCheatSamInActive.Checked = True Then
            For n As Integer = 0 To tblCheat_PptInActive.Length - 1
                If tblCheat_PptInActive.Length = 0 Then Exit For
                If tblCheat_PptInActive(n).Used = 1 Then GoTo skipThisOne5
                y = tblCheat_PptInActive(n).FalconY
                x = tblCheat_PptInActive(n).FalconX
                RngStr = tblCheat_PptInActive(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    snr.X = x - d
                    snr.Y = y - d
                    If blnVersion = True Then
                        g.DrawEllipse(p_cheatPpt, snr.X, snr.Y, d * 2, d * 2)
                    Else
                        g.DrawEllipse(p_cheatPpt, snr.X, snr.Y, d * 2, d * 2)
                    End If
                    Rect = New Rectangle(snr.X, snr.Y, d * 2, d * 2)
                    g.FillEllipse(b_cheatPpt, Rect)
                    g.DrawEllipse(p_cheatPpt, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_cheatPpt, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_cheatPpt, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_cheatPpt, x - 1, y - 1, 1, 1)
                End If
skipThisOne5:
            Next n
        End If

        If chbShowSamNoRadar.Checked = True Then
            For n As Integer = 0 To tblSamNoRadar.Length - 1
                If tblSamNoRadar.Length = 0 Then Exit For
                If tblSamNoRadar(n).Used = 1 Then GoTo skipThisOne6
                y = tblSamNoRadar(n).FalconY
                x = tblSamNoRadar(n).FalconX
                RngStr = tblSamNoRadar(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                ' Rows whose raw Falcon position is 0,0 count as empty and are skipped. The test
                ' runs before conversion because afterwards 0,0 would already have become a pixel
                ' row derived from CampH.
                If x = 0 And y = 0 Then GoTo skipThisOne6
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    ppt.X = x - d
                    ppt.Y = y - d
                    Rect = New Rectangle(ppt.X, ppt.Y, d * 2, d * 2)
                    g.FillEllipse(b_tsamPpt, Rect)
                    g.DrawEllipse(p_samPpt, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_tsamPpt, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_tsamPpt, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_samPpt, x - 1, y - 1, 1, 1)
                End If
skipThisOne6:
            Next n
        End If

        If chbShowSamOwnside.Checked = True Then
            For n As Integer = 0 To tblSamOwnSide.Length - 1
                If tblSamOwnSide.Length = 0 Then Exit For
                If tblSamOwnSide(n).Used = 1 Then GoTo skipThisOne7
                y = tblSamOwnSide(n).FalconY
                x = tblSamOwnSide(n).FalconX
                RngStr = tblSamOwnSide(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                ' Own-side SAM sites use the same empty-row test. They are drawn with a
                ' translucent blue fill and a solid blue dot and label.
                If x = 0 And y = 0 Then GoTo skipThisOne7
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    Dim sowPpt As New Point
                    sowPpt.X = x - d
                    sowPpt.Y = y - d
                    Rect = New Rectangle(sowPpt.X, sowPpt.Y, d * 2, d * 2)
                    g.FillEllipse(b_tsamDefPpt, Rect)
                    g.DrawEllipse(p_samDefPpt, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_samDefPpt, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_samDefPpt, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_samDefPpt, x - 1, y - 1, 1, 1)
                End If
skipThisOne7:
            Next n
        End If

        If chbShowSearchOwnside.Checked = True Then
            ' Own-side search radars share the purple brushes and pen with the enemy search layer
            ' above. Likewise, only the first nmbOfFriendlySearchRadar rows are drawn.
            For n As Integer = 0 To nmbOfFriendlySearchRadar - 1
                If nmbOfFriendlySearchRadar = 0 Then Exit For
                If tblFriendlySearchRadar(n).Used = 1 Then GoTo skipThisOne8
                y = tblFriendlySearchRadar(n).FalconY
                x = tblFriendlySearchRadar(n).FalconX
                RngStr = tblFriendlySearchRadar(n).Code
                SamName = GetSAMName(RngStr)
                RngInPts = GetSAMRng(SamName)
                If RngStr <> Nothing Then
                    TextLen = RngStr.Length / 2 * TextSizeInPoints
                Else
                    TextLen = 0
                End If
                x = x / FeetPerPixel
                y = (CampH - y) / FeetPerPixel
                d = RngInPts / FeetPerPixel
                If Not blnMapBuilding Then
                    fsr.X = x - d
                    fsr.Y = y - d
                    Rect = New Rectangle(fsr.X, fsr.Y, d * 2, d * 2)
                    g.FillEllipse(b_tFriendlySam, Rect)
                    g.DrawEllipse(p_FriendlySam, Rect)
                    g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                    g.FillRectangle(b_FriendlySam, x - 1, y - 1, 1, 1)
                    g.DrawString(RngStr, drawFontLight, b_FriendlySam, x - TextLen, y + 5)
                Else
                    g.DrawRectangle(p_FriendlySam, x - 1, y - 1, 1, 1)
                End If
skipThisOne8:
            Next n
        End If

        ' The 15 steerpoint threats always draw, with no checkbox controlling them.
        ' cntDTC.blnCamp_TE picks tblCampPPT over tblMissionPPT. Unlike the layers above, the
        ' range comes straight from the row's Name, not from GetSAMName of its Code.
        For n As Integer = 0 To 14
            If cntDTC.blnCamp_TE = True Then
                y = tblCampPPT(n).FalconY
                x = tblCampPPT(n).FalconX
                RngInPts = GetSAMRng(tblCampPPT(n).Name)
                If blnPPTnr = True Then
                    ' With blnPPTnr set, the label gets "/" plus the index plus 56. + binds before
                    ' &, so row 0 reads "Code/56" and row 14 reads "Code/70". Subtracting 8 from
                    ' TextLen moves these longer labels 8 pixels to the right.
                    RngStr = tblCampPPT(n).Code & "/" & n + 56
                    If RngStr <> Nothing Then
                        TextLen = (RngStr.Length / 2 * TextSizeInPoints) - 8
                    Else
                        TextLen = 0
                    End If
                Else
                    RngStr = tblCampPPT(n).Code
                    If RngStr <> Nothing Then
                        TextLen = RngStr.Length / 2 * TextSizeInPoints
                    Else
                        TextLen = 0
                    End If
                End If
            Else
                y = tblMissionPPT(n).FalconY
                x = tblMissionPPT(n).FalconX
                RngInPts = GetSAMRng(tblMissionPPT(n).Name)
                If blnPPTnr = True Then
                    RngStr = tblMissionPPT(n).Code & "/" & n + 56
                    If RngStr <> Nothing Then
                        TextLen = (RngStr.Length / 2 * TextSizeInPoints) - 8
                    Else
                        TextLen = 0
                    End If
                Else
                    RngStr = tblMissionPPT(n).Code
                    If RngStr <> Nothing Then
                        TextLen = RngStr.Length / 2 * TextSizeInPoints
                    Else
                        TextLen = 0
                    End If
                End If
            End If
            ' Empty slots hold 0,0 and are skipped before conversion.
            If x = 0 And y = 0 Then GoTo skipThisOne
            x = x / FeetPerPixel
            y = (CampH - y) / FeetPerPixel
            d = RngInPts / FeetPerPixel
            If Not blnMapBuilding Then
                ppl.X = x - d
                ppl.Y = y - d
                Rect = New Rectangle(ppl.X, ppl.Y, d * 2, d * 2)
                g.FillEllipse(b_tenemySearchRadar, Rect)
                g.DrawEllipse(p_enemySearchRadar, Rect)
                g.DrawRectangle(Pens.Black, x - 2, y - 2, 2, 2)
                g.FillRectangle(b_enemySearchRadar, x - 1, y - 1, 1, 1)
                ' Labels use the stock Brushes.Red, which belongs to the framework, so it is not
                ' among the objects disposed below.
                g.DrawString(RngStr, drawFontLight, Brushes.Red, x - TextLen, y + 5)
            Else
                g.DrawRectangle(p_enemySearchRadar, x - 1, y - 1, 1, 1)
            End If
skipThisOne:
        Next n

        ' The Graphics and every brush, pen and font made here go to DisposeDrawingObjects. Map
        ' itself is not disposed because it is the return value.
        DisposeDrawingObjects(g, b_friendlySearchRadar, b_tSearchRadar, b_enemySearchRadar, b_tenemySearchRadar, b_cheatNoSpot, b_cheatOnMove, b_tsamPpt, b_cheatPpt, b_samDefPpt, b_tsamDefPpt, b_FriendlySam, b_tFriendlySam)
        DisposeDrawingObjects(p_friendlySearchRadar, p_enemySearchRadar, p_cheatNoSpot, p_cheatOnMove, p_samPpt, p_cheatPpt, p_samDefPpt, p_FriendlySam, drawFontLight, drawFontBold)
        Return Map
    End Function

    ''' <summary>
    ''' Draws up to 20 route points as small circles onto Map, joins them into lines, and returns
    ''' the same bitmap.
    ''' </summary>
    Private Function DrawMapLine(ByVal Map As Bitmap) As Bitmap
        Dim g As Graphics = Graphics.FromImage(Map)

        Dim clrCheatLine As Color = Color.LightGray

        Dim p_myLine As Pen = New Pen(clrCheatLine, 2)
        Dim p_clrMark As Pen = New Pen(Brushes.Black, 1)

        ' Line width and the FontSize field follow the same size and zoom split as DrawMapPpt, but
        ' a large map gets bigger fonts here: 28, 24 and 20.
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
                p_myLine.Width = 6
                p_clrMark.Width = 2
            ElseIf MapZoom < 3 Then
                FontSize = 24
                p_myLine.Width = 3
                p_clrMark.Width = 1
            Else
                FontSize = 20
                p_myLine.Width = 2
                p_clrMark.Width = 1
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                p_myLine.Width = 3
                p_clrMark.Width = 1
            ElseIf MapZoom < 3 Then
                FontSize = 12
                p_myLine.Width = 2
            Else
                FontSize = 10
                p_myLine.Width = 1
            End If
        End If

        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Integer
        Dim y2 As Integer

        ' x2 and y2 take the previous pass's x1 and y1 before the new point is read, so each
        ' segment runs from the previous point to the current one.
        For n As Integer = 0 To 19

            x2 = x1
            y2 = y1

            ' tblCampLine is used when chbCallsign is ticked and also when neither box is ticked.
            ' tblMissionLine is used only when chbMission is ticked and chbCallsign is clear.
            If chbCallsign.Checked Then
                x1 = tblCampLine(n).FalconX
                y1 = tblCampLine(n).FalconY
            ElseIf chbMission.Checked Then
                x1 = tblMissionLine(n).FalconX
                y1 = tblMissionLine(n).FalconY
            Else
                x1 = tblCampLine(n).FalconX
                y1 = tblCampLine(n).FalconY
            End If

            ' A point at 0,0 is empty, and nothing is drawn for it.
            If x1 = 0 And y1 = 0 Then GoTo skipThisOne2

            x1 = x1 / FeetPerPixel
            ' Same mapping as the steerpoints and the threat layers: FalconX becomes the column
            ' and CampH minus FalconY the row.
            y1 = (CampH - y1) / FeetPerPixel

            If blnMapBuilding Then
                g.FillRectangle(Brushes.White, x1 - 1, y1 - 1, 1, 1)
            Else
                g.DrawEllipse(p_myLine, x1 - 5, y1 - 5, 8, 8)
                ' No segment leads into points 0, 5, 10 or 15, so the 20 points form four separate
                ' lines of five points each: 0-4, 5-9, 10-14 and 15-19.
                If n = 0 Or n = 5 Or n = 10 Or n = 15 Then GoTo skipMark
                g.DrawLine(p_myLine, x2 - 1, y2 - 1, x1 - 1, y1 - 1)
skipMark:
            End If

skipThisOne2:

        Next n

        DisposeDrawingObjects(g, p_myLine, p_clrMark)
        Return Map
    End Function

    ''' <summary>
    ''' Lists up to five package elements as checkboxes so other flights of the package can be
    ''' picked. Every box starts disabled and unchecked. A slot in cntDataCard.Packages with AC_Nr 0
    ''' stays disabled and keeps its earlier text.
    ''' </summary>
    Public Sub setPackageSelection()
        ' A mission and a flight are loaded: "Get new Intel" (SamIntel) can gather the SAM sites now.
        btnRedoIntel.Visible = True
        chbElm1.Enabled = False
        chbElm2.Enabled = False
        chbElm3.Enabled = False
        chbElm4.Enabled = False
        chbElm5.Enabled = False
        chbElm1.Checked = False
        chbElm2.Checked = False
        chbElm3.Checked = False
        chbElm4.Checked = False
        chbElm5.Checked = False
        ' A used slot is labelled "Callsign - AC_Type - Task" and enabled only when its Flt_Id_Num
        ' differs from the id of the selected flight in FlightTable. The user's own flight is
        ' therefore listed but cannot be ticked. The DirectCast needs FlightTable(SelFlightNr) to
        ' be a CampaignBase, and Packages needs at least five entries.
        If cntDataCard.Packages(0).AC_Nr <> 0 Then
            chbElm1.Text = cntDataCard.Packages(0).Callsign & " - " & _
                           cntDataCard.Packages(0).AC_Type & " - " & _
                           cntDataCard.Packages(0).Task

            If DirectCast(FlightTable(SelFlightNr), CampaignBase).id.num_ = _
                cntDataCard.Packages(0).Flt_Id_Num Then
            Else
                chbElm1.Enabled = True
            End If
        End If

        ' Slots 1 to 4 follow the same rule for chbElm2 through chbElm5, each compared against the
        ' same selected flight.
        If cntDataCard.Packages(1).AC_Nr <> 0 Then
            chbElm2.Text = cntDataCard.Packages(1).Callsign & " - " & _
                           cntDataCard.Packages(1).AC_Type & " - " & _
                           cntDataCard.Packages(1).Task

            If DirectCast(FlightTable(SelFlightNr), CampaignBase).id.num_ = _
                cntDataCard.Packages(1).Flt_Id_Num Then
            Else
                chbElm2.Enabled = True
            End If

        End If

        If cntDataCard.Packages(2).AC_Nr <> 0 Then
            chbElm3.Text = cntDataCard.Packages(2).Callsign & " - " & _
                           cntDataCard.Packages(2).AC_Type & " - " & _
                           cntDataCard.Packages(2).Task

            If DirectCast(FlightTable(SelFlightNr), CampaignBase).id.num_ = _
                cntDataCard.Packages(2).Flt_Id_Num Then
            Else
                chbElm3.Enabled = True
            End If

        End If

        If cntDataCard.Packages(3).AC_Nr <> 0 Then
            chbElm4.Text = cntDataCard.Packages(3).Callsign & " - " & _
                           cntDataCard.Packages(3).AC_Type & " - " & _
                           cntDataCard.Packages(3).Task

            If DirectCast(FlightTable(SelFlightNr), CampaignBase).id.num_ = _
                cntDataCard.Packages(3).Flt_Id_Num Then
            Else
                chbElm4.Enabled = True
            End If

        End If

        If cntDataCard.Packages(4).AC_Nr <> 0 Then
            chbElm5.Text = cntDataCard.Packages(4).Callsign & " - " & _
                           cntDataCard.Packages(4).AC_Type & " - " & _
                           cntDataCard.Packages(4).Task

            If DirectCast(FlightTable(SelFlightNr), CampaignBase).id.num_ = _
                cntDataCard.Packages(4).Flt_Id_Num Then
            Else

                chbElm5.Enabled = True

            End If

        End If

    End Sub
End Class
