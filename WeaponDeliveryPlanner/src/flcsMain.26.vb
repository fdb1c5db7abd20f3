' Two routines draw overlays straight onto a map bitmap and hand the same bitmap back. The
' bullseye routine turns the campaign's bullseye position into pixels. It then draws concentric
' range rings, twelve spokes every 30 degrees, optional dashed rings and sector lines, and
' distance labels. The airport routine places a dot and optional text for each airbase entry in
' tblABCoords, and when blnThrFound is set it also passes airbases from the objective table to
' DrawAirbase. Both read shared form state such as FeetPerPixel, CampH, MapZoom and the check
' boxes, and both write the shared FontSize before creating their fonts.
Imports System.IO
Imports System.Math
Imports Microsoft.Win32

Imports System.Drawing.Imaging
Imports BMSUtils
Imports BMSUtils.F4Structs

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "Variable declerations"

#End Region

    ''' <summary>
    ''' Works in pixels with the bullseye as the centre: every ring and line is an offset from
    ''' (feetPP, theaterH), and each radius is a fixed distance divided by FeetPerPixel. The
    ''' Graphics, pens, brush and fonts created here are disposed before the bitmap is returned.
    ''' </summary>
    Private Function DrawMapBullseye(ByVal Map As Bitmap) As Bitmap
        Dim BrushColor As System.Drawing.Brush
        Dim BullsX As Integer
        Dim BullsY As Integer
        Dim theaterH As Integer                    'Heights of the theater minus part below Bullseye Y
        Dim feetPP As Integer
        Dim LL As Point                                    'top left corner of each circle around the bullseye
        Dim Label As Point
        Dim Color As System.Drawing.Color
        Dim v10next1, v10next2, v10next3, v10next4, v20next1, v20next2, v20next3, v20next4 As Point
        Dim v30next1, v30next2, v30next3, v30next4, v40next1, v40next2, v40next3, v40next4 As Point
        Dim v50next1, v50next2, v50next3, v50next4 As Point
        Dim v70next1, v70next2, v70next3, v70next4 As Point
        Dim v80next1, v80next2, v80next3, v80next4 As Point
        Dim xlim2, ylim2 As Integer
        Dim sngA2 As Integer
        Dim delta As Integer
        Dim bXgd30, bXgd60, bXgd90, bXgd120 As Integer
        Dim LY30, LY60, LY90, LY100, Ly120 As Integer
        Dim LX30, LX60, LX90, LX100, Lx120 As Integer
        Dim LsinX10, LsinX20, LsinX40, LsinX50, LsinX70, LsinX80 As Integer
        Dim LsinY10, LsinY20, LsinY40, LsinY50, LsinY70, LsinY80 As Integer
        Dim gd30, gd40, gd50, gd60, gd70, gd90, gd100, gd120 As Integer
        Dim grdLx30, grdLx40, grdLx50, grdLx60, grdLx70, grdLx90, grdLx100, grdLx120 As Integer
        Dim grdLy30, grdLy40, grdLy50, grdLy60, grdLy70, grdLy90, grdLy100, grdLy120 As Integer

        Dim v10opp1, v10opp2, v10opp3, v10opp4, v20opp1, v20opp2, v20opp3, v20opp4 As Point
        Dim v30opp1, v30opp2, v30opp3, v30opp4, v40opp1, v40opp2, v40opp3, v40opp4 As Point
        Dim v50opp1, v50opp2, v50opp3, v50opp4 As Point
        Dim v60opp1, v60opp2, v60opp3, v60opp4 As Point
        Dim v70opp1, v70opp2, v70opp3, v70opp4 As Point
        Dim v80opp1, v80opp2, v80opp3, v80opp4 As Point
        Dim v45opp1, v45opp2, v45opp3, v45opp4 As Point
        Dim sinToX10, sinToX20, sinToX40, sinToX50, sinToX70, sinToX80 As Integer
        Dim sinToY10, sinToY20, sinToY40, sinToY50, sinToY70, sinToY80 As Integer
        Dim cosToX10, cosToX20, cosToX40, cosToX50, cosToX70, cosToX80 As Integer
        Dim cosToY10, cosToY20, cosToY40, cosToY50, cosToY70, cosToY80 As Integer
        Dim grdcosToX10, grdcosToX20, grdcosToX30, grdcosToX40, grdcosToX50, grdcosToX60, grdcosToX70, grdcosToX80 As Integer
        Dim grdcosToY10, grdcosToY20, grdcosToY30, grdcosToY40, grdcosToY50, grdcosToY60, grdcosToY70, grdcosToY80 As Integer
        Dim grdsinToX10, grdsinToX20, grdsinToX30, grdsinToX40, grdsinToX50, grdsinToX60, grdsinToX70, grdsinToX80 As Integer
        Dim grdsinToY10, grdsinToY20, grdsinToY30, grdsinToY40, grdsinToY50, grdsinToY60, grdsinToY70, grdsinToY80 As Integer
        Dim gdAngle, gdAangle, gdBangle, gdCangle, gdDangle, gdEangle, grdCos45, grdSin45 As Integer
        Dim corner1, corner2, corner3, corner4 As Point
        Dim grid30, grid60, grid90, grid120 As Rectangle

        ' The Graphics draws onto the caller's bitmap itself, so the returned Map is the same
        ' object with the overlay added.
        Dim g As Graphics = Graphics.FromImage(Map)
        Color = Color.LightBlue


        ' A white map gets light blue lines and text and any other map gets black; both branches
        ' overwrite the assignment above.
        If chbWhiteMap.Checked = True Then
            Color = Color.LightBlue
        Else
            Color = Color.Black
        End If
        BrushColor = New System.Drawing.SolidBrush(Color)

        'Create pens.
        Dim redPen As New Pen(Color, 2)
        ' The 1-pixel dashed pen draws the optional extra rings and sector lines, and the 2-pixel
        ' solid pen draws the main rings and spokes.
        Dim dashedPen As New Pen(Color, 1)
        dashedPen.DashStyle = Drawing2D.DashStyle.Dash
        dashedPen.DashCap = Drawing2D.DashCap.Triangle


        ' FontSize is a class-level field, so this choice stays set after the call. Larger maps
        ' get bigger text and higher zoom gets smaller text; for example MapZoom 2.5 falls to the
        ' middle branch and gives 24 on a large map or 12 on a small one.
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
            ElseIf MapZoom < 3 Then
                FontSize = 24
            Else
                FontSize = 20
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
            ElseIf MapZoom < 3 Then
                FontSize = 12
            Else
                FontSize = 10
            End If
        End If

        ' Both fonts use the shared family FF at the size chosen above.
        Dim aFont1 As Font = New Font(FF, FontSize, FontStyle.Regular)
        Dim aFont2 As Font = New Font(FF, FontSize, FontStyle.Bold)

        ' A bullseye of (0,0) is treated as unset and moved to the middle of a 1024-unit theater.
        ' The change is written into CampaignTable(0), so later readers of that entry see it too.
        If CampaignTable(0).BullseyeX = 0 And CampaignTable(0).BullseyeY = 0 Then
            CampaignTable(0).BullseyeX = 512
            CampaignTable(0).BullseyeY = 512
        End If

        ' A zero theater width sets both dimensions to 1024, so the scaling below never divides by
        ' zero.
        If CampaignTable(0).TheaterSizeX = 0 Then
            CampaignTable(0).TheaterSizeX = 1024      'Default to 1024
            CampaignTable(0).TheaterSizeY = 1024
        End If

        ' Each radius is a fixed distance turned into pixels by dividing by FeetPerPixel and
        ' rounding with CInt, so a smaller FeetPerPixel gives larger rings. For example, with
        ' FeetPerPixel 500, gd70 is CInt(182288 / 500) = 365 pixels.
        gd30 = CInt(60762 / FeetPerPixel)
        gd40 = CInt(91143 / FeetPerPixel)
        gd50 = CInt(121524 / FeetPerPixel)
        gd70 = CInt(182288 / FeetPerPixel)
        gd90 = CInt(243048 / FeetPerPixel)
        gd100 = CInt(273429 / FeetPerPixel)
        gd120 = CInt(303810 / FeetPerPixel)

        ' These are also plain pixel radii scaled the same way. grdSin45 is the largest and sets
        ' the length of every spoke and sector line.
        grdcosToY10 = CInt(364576 / FeetPerPixel)
        grdcosToY20 = CInt(425334 / FeetPerPixel)
        grdcosToY30 = CInt(455715 / FeetPerPixel)
        grdcosToY40 = CInt(486096 / FeetPerPixel)
        grdcosToY50 = CInt(546864 / FeetPerPixel)
        grdcosToY60 = CInt(607621 / FeetPerPixel)
        grdcosToY70 = CInt(638002 / FeetPerPixel)
        grdcosToY80 = CInt(668383 / FeetPerPixel)
        grdcosToX10 = CInt(729152 / FeetPerPixel)
        grdcosToX20 = CInt(789907 / FeetPerPixel)
        grdcosToX30 = CInt(820288 / FeetPerPixel)
        grdcosToX40 = CInt(850669 / FeetPerPixel)
        grdcosToX50 = CInt(911431 / FeetPerPixel)
        grdcosToX60 = CInt(972193 / FeetPerPixel)
        grdcosToX70 = CInt(1002574 / FeetPerPixel)
        grdcosToX80 = CInt(1032955 / FeetPerPixel)
        grdSin45 = CInt(1093717 / FeetPerPixel)


        ' The bullseye is scaled from theater grid units to the CampH extent. With CampH
        ' 1,024,000, theater size 1024 and bullseye X 512, BullsX is 512,000.
        BullsX = CType(CampH / CampaignTable(0).TheaterSizeX * CampaignTable(0).BullseyeX, Integer)
        BullsY = CType(CampH / CampaignTable(0).TheaterSizeX * CampaignTable(0).BullseyeY, Integer)
        ' Subtracting from CampH flips the vertical axis, so a larger bullseye Y sits higher on
        ' the bitmap. After the division by FeetPerPixel, feetPP and theaterH are the bullseye's
        ' pixel column and row; with BullsX 512,000 and FeetPerPixel 500, feetPP is 1024.
        theaterH = CType(CampH - BullsY, Integer)
        feetPP = CType(BullsX / FeetPerPixel, Integer)
        theaterH = CType(theaterH / FeetPerPixel, Integer)
        ' Extra dashed rings appear only when chbExtraLines is checked. Each ellipse is given its
        ' bounding box: the centre minus the radius, with width and height twice the radius.
        If chbExtraLines.Checked = True Then
            LL.X = feetPP - gd30
            LL.Y = theaterH - gd30
            g.DrawEllipse(dashedPen, LL.X, LL.Y, gd30 * 2, gd30 * 2)


            LL.X = feetPP - gd50
            LL.Y = theaterH - gd50
            g.DrawEllipse(dashedPen, LL.X, LL.Y, gd50 * 2, gd50 * 2)


            LL.X = feetPP - gd90
            LL.Y = theaterH - gd90
            g.DrawEllipse(dashedPen, LL.X, LL.Y, gd90 * 2, gd90 * 2)


            LL.X = feetPP - gd120
            LL.Y = theaterH - gd120
            g.DrawEllipse(dashedPen, LL.X, LL.Y, gd120 * 2, gd120 * 2)


            LL.X = feetPP - grdcosToY20
            LL.Y = theaterH - grdcosToY20
            g.DrawEllipse(dashedPen, LL.X, LL.Y, grdcosToY20 * 2, grdcosToY20 * 2)


            LL.X = feetPP - grdcosToY40
            LL.Y = theaterH - grdcosToY40
            g.DrawEllipse(dashedPen, LL.X, LL.Y, grdcosToY40 * 2, grdcosToY40 * 2)


            LL.X = feetPP - grdcosToY60
            LL.Y = theaterH - grdcosToY60
            g.DrawEllipse(dashedPen, LL.X, LL.Y, grdcosToY60 * 2, grdcosToY60 * 2)


            LL.X = feetPP - grdcosToY80
            LL.Y = theaterH - grdcosToY80
            g.DrawEllipse(dashedPen, LL.X, LL.Y, grdcosToY80 * 2, grdcosToY80 * 2)


            LL.X = feetPP - grdcosToX20
            LL.Y = theaterH - grdcosToX20
            g.DrawEllipse(dashedPen, LL.X, LL.Y, grdcosToX20 * 2, grdcosToX20 * 2)


            LL.X = feetPP - grdcosToX40
            LL.Y = theaterH - grdcosToX40
            g.DrawEllipse(dashedPen, LL.X, LL.Y, grdcosToX40 * 2, grdcosToX40 * 2)

        End If
        ' The five solid rings are always drawn. With feetPP 1024 and gd70 365, this ring's box
        ' runs from column 659 to 1389, and the labels below name it 30nm.
        LL.X = feetPP - gd70
        LL.Y = theaterH - gd70
        g.DrawEllipse(redPen, LL.X, LL.Y, gd70 * 2, gd70 * 2)


        LL.X = feetPP - grdcosToY10
        LL.Y = theaterH - grdcosToY10
        g.DrawEllipse(redPen, LL.X, LL.Y, grdcosToY10 * 2, grdcosToY10 * 2)


        LL.X = feetPP - grdcosToY50
        LL.Y = theaterH - grdcosToY50
        g.DrawEllipse(redPen, LL.X, LL.Y, grdcosToY50 * 2, grdcosToY50 * 2)


        LL.X = feetPP - grdcosToX10
        LL.Y = theaterH - grdcosToX10
        g.DrawEllipse(redPen, LL.X, LL.Y, grdcosToX10 * 2, grdcosToX10 * 2)


        LL.X = feetPP - grdcosToX50
        LL.Y = theaterH - grdcosToX50
        g.DrawEllipse(redPen, LL.X, LL.Y, grdcosToX50 * 2, grdcosToX50 * 2)


        'Find out what the radius for the first 30 degree sector is
        '(the 30 degree sector will also have dashed lines so the first radius
        'is the length of each to draw the sector's outer arc)
        LY30 = CType(Abs(CType(Math.Cos(P.DTR * 10), Double) * gd30), Integer)
        ' Together with LY30 above, these are the cosine parts of points on the inner gd30 ring at
        ' 10, 20, 40, 50 and 70 degrees, and LX30 is the part for 80 degrees. Abs keeps them
        ' positive, so the signs used later alone choose the quadrant.
        LY60 = CType(Abs(CType(Math.Cos(P.DTR * 20), Double) * gd30), Integer)
        LY90 = CType(Abs(CType(Math.Cos(P.DTR * 40), Double) * gd30), Integer)
        LY100 = CType(Abs(CType(Math.Cos(P.DTR * 50), Double) * gd30), Integer)
        Ly120 = CType(Abs(CType(Math.Cos(P.DTR * 70), Double) * gd30), Integer)


        LX30 = CType(Abs(CType(Math.Cos(P.DTR * 80), Double) * gd30), Integer)

        ' These are the sine parts of the same inner-ring points. With gd30 at 122, LsinY10 is
        ' CInt(0.1736 * 122) = 21.
        LsinY10 = CType(Abs(Math.Sin(P.DTR * 10) * gd30), Integer)
        LsinY20 = CType(Abs(Math.Sin(P.DTR * 20) * gd30), Integer)
        LsinY40 = CType(Abs(Math.Sin(P.DTR * 40) * gd30), Integer)
        LsinY50 = CType(Abs(Math.Sin(P.DTR * 50) * gd30), Integer)
        LsinY70 = CType(Abs(Math.Sin(P.DTR * 70) * gd30), Integer)
        LsinY80 = CType(Abs(Math.Sin(P.DTR * 80) * gd30), Integer)

        ' The spoke length is split the same way: grdLx holds the cosine and grdLy the sine for 10
        ' through 80 degrees, and these place the outer ends of the spokes and sector lines. With
        ' grdSin45 at 2187, grdLx50 is CInt(0.866 * 2187) = 1894.
        grdLx30 = CType(Abs(CType(Math.Cos(P.DTR * 10), Double) * grdSin45), Integer)
        grdLx40 = CType(Abs(CType(Math.Cos(P.DTR * 20), Double) * grdSin45), Integer)
        grdLx50 = CType(Abs(CType(Math.Cos(P.DTR * 30), Double) * grdSin45), Integer)
        grdLx60 = CType(Abs(CType(Math.Cos(P.DTR * 40), Double) * grdSin45), Integer)
        grdLx70 = CType(Abs(CType(Math.Cos(P.DTR * 50), Double) * grdSin45), Integer)
        grdLx90 = CType(Abs(CType(Math.Cos(P.DTR * 60), Double) * grdSin45), Integer)
        grdLx100 = CType(Abs(CType(Math.Cos(P.DTR * 70), Double) * grdSin45), Integer)
        grdLx120 = CType(Abs(CType(Math.Cos(P.DTR * 80), Double) * grdSin45), Integer)

        grdLy30 = CType(Abs(Math.Sin(P.DTR * 10) * grdSin45), Integer)
        grdLy40 = CType(Abs(Math.Sin(P.DTR * 20) * grdSin45), Integer)
        grdLy50 = CType(Abs(Math.Sin(P.DTR * 30) * grdSin45), Integer)
        grdLy60 = CType(Abs(Math.Sin(P.DTR * 40) * grdSin45), Integer)
        grdLy70 = CType(Abs(Math.Sin(P.DTR * 50) * grdSin45), Integer)
        grdLy90 = CType(Abs(Math.Sin(P.DTR * 60) * grdSin45), Integer)
        grdLy100 = CType(Abs(Math.Sin(P.DTR * 70) * grdSin45), Integer)
        grdLy120 = CType(Abs(Math.Sin(P.DTR * 80) * grdSin45), Integer)
        ' gdAngle is the equal x and y offset of a point 45 degrees off the axes at spoke length.
        gdAngle = CType(Abs(Math.Sin(P.DTR * 45) * grdSin45), Integer)

        ' The corners are the ends of the vertical and horizontal spokes, each grdSin45 pixels
        ' from the centre.
        corner1.X = feetPP : corner1.Y = theaterH - grdSin45
        corner2.X = feetPP : corner2.Y = theaterH + grdSin45
        corner3.X = feetPP - grdSin45 : corner3.Y = theaterH
        corner4.X = feetPP + grdSin45 : corner4.Y = theaterH

        'Figure out coorinates to the end of sector's dashed lines from the bullseye
        v10next1.X = feetPP + LsinY10 : v10next1.Y = theaterH - LY30
        v20next1.X = feetPP + LsinY20 : v20next1.Y = theaterH - LY60
        v40next1.X = feetPP + LsinY40 : v40next1.Y = theaterH - LY90
        v50next1.X = feetPP + LsinY50 : v50next1.Y = theaterH - LY100
        v70next1.X = feetPP + LsinY70 : v70next1.Y = theaterH - Ly120
        v80next1.X = feetPP + LsinY80 : v80next1.Y = theaterH - LX30

        v10next2.X = feetPP + LY30 : v10next2.Y = theaterH + LsinY10
        v20next2.X = feetPP + LY60 : v20next2.Y = theaterH + LsinY20
        v40next2.X = feetPP + LY90 : v40next2.Y = theaterH + LsinY40
        v50next2.X = feetPP + LY100 : v50next2.Y = theaterH + LsinY50
        v70next2.X = feetPP + Ly120 : v70next2.Y = theaterH + LsinY70
        v80next2.X = feetPP + LX30 : v80next2.Y = theaterH + LsinY80

        v10next3.X = feetPP - LsinY10 : v10next3.Y = theaterH + LY30
        v20next3.X = feetPP - LsinY20 : v20next3.Y = theaterH + LY60
        v40next3.X = feetPP - LsinY40 : v40next3.Y = theaterH + LY90
        v50next3.X = feetPP - LsinY50 : v50next3.Y = theaterH + LY100
        v70next3.X = feetPP - LY60 : v70next3.Y = theaterH + LsinY20
        v80next3.X = feetPP - LY30 : v80next3.Y = theaterH + LsinY10

        v10next4.X = feetPP - LY30 : v10next4.Y = theaterH - LsinY10
        v20next4.X = feetPP - LY60 : v20next4.Y = theaterH - LsinY20
        v50next4.X = feetPP - LsinY40 : v50next4.Y = theaterH - LY90
        v40next4.X = feetPP - LsinY50 : v40next4.Y = theaterH - LY100
        v70next4.X = feetPP - LsinY20 : v70next4.Y = theaterH - LY60
        v80next4.X = feetPP - LsinY10 : v80next4.Y = theaterH - LY30

        'Figure out coords for the outer end of the sector lines
        v10opp1.X = feetPP + grdLy30 : v10opp1.Y = theaterH - grdLx30
        v20opp1.X = feetPP + grdLy40 : v20opp1.Y = theaterH - grdLx40
        v30opp1.X = feetPP + grdLy50 : v30opp1.Y = theaterH - grdLx50
        v40opp1.X = feetPP + grdLy60 : v40opp1.Y = theaterH - grdLx60
        v50opp1.X = feetPP + grdLy70 : v50opp1.Y = theaterH - grdLx70
        v60opp1.X = feetPP + grdLy90 : v60opp1.Y = theaterH - grdLx90
        v70opp1.X = feetPP + grdLy100 : v70opp1.Y = theaterH - grdLx100
        v80opp1.X = feetPP + grdLy120 : v80opp1.Y = theaterH - grdLx120

        v10opp2.X = feetPP + grdLx30 : v10opp2.Y = theaterH + grdLy30
        v20opp2.X = feetPP + grdLx40 : v20opp2.Y = theaterH + grdLy40
        v30opp2.X = feetPP + grdLx50 : v30opp2.Y = theaterH + grdLy50
        v40opp2.X = feetPP + grdLx60 : v40opp2.Y = theaterH + grdLy60
        v50opp2.X = feetPP + grdLx70 : v50opp2.Y = theaterH + grdLy70
        v60opp2.X = feetPP + grdLy50 : v60opp2.Y = theaterH + grdLx50
        v70opp2.X = feetPP + grdLx100 : v70opp2.Y = theaterH + grdLy100
        v80opp2.X = feetPP + grdLx120 : v80opp2.Y = theaterH + grdLy120

        v10opp3.X = feetPP - grdLy30 : v10opp3.Y = theaterH + grdLx30
        v20opp3.X = feetPP - grdLy40 : v20opp3.Y = theaterH + grdLx40
        v30opp3.X = feetPP - grdLy50 : v30opp3.Y = theaterH + grdLx50
        v40opp3.X = feetPP - grdLy60 : v40opp3.Y = theaterH + grdLx60
        v50opp3.X = feetPP - grdLy70 : v50opp3.Y = theaterH + grdLx70
        v60opp3.X = feetPP - grdLx50 : v60opp3.Y = theaterH + grdLy50
        v70opp3.X = feetPP - grdLx40 : v70opp3.Y = theaterH + grdLy40
        v80opp3.X = feetPP - grdLx30 : v80opp3.Y = theaterH + grdLy30

        v10opp4.X = feetPP - grdLx30 : v10opp4.Y = theaterH - grdLy30
        v20opp4.X = feetPP - grdLx40 : v20opp4.Y = theaterH - grdLy40
        v30opp4.X = feetPP - grdLx50 : v30opp4.Y = theaterH - grdLy50
        v50opp4.X = feetPP - grdLy60 : v50opp4.Y = theaterH - grdLx60
        v40opp4.X = feetPP - grdLy70 : v40opp4.Y = theaterH - grdLx70
        v60opp4.X = feetPP - grdLy50 : v60opp4.Y = theaterH - grdLx50
        v70opp4.X = feetPP - grdLy40 : v70opp4.Y = theaterH - grdLx40
        v80opp4.X = feetPP - grdLy30 : v80opp4.Y = theaterH - grdLx30

        v45opp1.X = feetPP + gdAngle : v45opp1.Y = theaterH - gdAngle
        v45opp2.X = feetPP + gdAngle : v45opp2.Y = theaterH + gdAngle
        v45opp3.X = feetPP - gdAngle : v45opp3.Y = theaterH + gdAngle
        v45opp4.X = feetPP - gdAngle : v45opp4.Y = theaterH - gdAngle

        ' The two full lines through the centre plus the eight below give twelve spokes, one every
        ' 30 degrees. v30opp1 and v60opp1 lie at 30 and 60, opp2 at 120 and 150, opp3 at 210 and
        ' 240, and opp4 at 300 and 330.
        g.DrawLine(redPen, corner1.X, corner1.Y, corner2.X, corner2.Y)
        g.DrawLine(redPen, corner3.X, corner3.Y, corner4.X, corner4.Y)
        g.DrawLine(redPen, feetPP, theaterH, v30opp1.X, v30opp1.Y)
        g.DrawLine(redPen, feetPP, theaterH, v60opp1.X, v60opp1.Y)
        g.DrawLine(redPen, feetPP, theaterH, v30opp2.X, v30opp2.Y)
        g.DrawLine(redPen, feetPP, theaterH, v60opp2.X, v60opp2.Y)
        g.DrawLine(redPen, feetPP, theaterH, v30opp3.X, v30opp3.Y)
        g.DrawLine(redPen, feetPP, theaterH, v60opp3.X, v60opp3.Y)
        g.DrawLine(redPen, feetPP, theaterH, v30opp4.X, v30opp4.Y)
        g.DrawLine(redPen, feetPP, theaterH, v60opp4.X, v60opp4.Y)

        ' Dashed sector lines run from the inner gd30 ring out to spoke length at 10-degree steps
        ' between the solid spokes, which leaves the area around the centre clear.
        If chbExtraLines.Checked = True Then
            g.DrawLine(dashedPen, v10next1.X, v10next1.Y, v10opp1.X, v10opp1.Y)
            g.DrawLine(dashedPen, v20next1.X, v20next1.Y, v20opp1.X, v20opp1.Y)
            g.DrawLine(dashedPen, v40next1.X, v40next1.Y, v40opp1.X, v40opp1.Y)
            g.DrawLine(dashedPen, v50next1.X, v50next1.Y, v50opp1.X, v50opp1.Y)
            g.DrawLine(dashedPen, v70next1.X, v70next1.Y, v70opp1.X, v70opp1.Y)
            g.DrawLine(dashedPen, v80next1.X, v80next1.Y, v80opp1.X, v80opp1.Y)
            g.DrawLine(dashedPen, v10next2.X, v10next2.Y, v10opp2.X, v10opp2.Y)
            g.DrawLine(dashedPen, v20next2.X, v20next2.Y, v20opp2.X, v20opp2.Y)
            g.DrawLine(dashedPen, v40next2.X, v40next2.Y, v40opp2.X, v40opp2.Y)
            g.DrawLine(dashedPen, v50next2.X, v50next2.Y, v50opp2.X, v50opp2.Y)
            g.DrawLine(dashedPen, v70next2.X, v70next2.Y, v70opp2.X, v70opp2.Y)
            g.DrawLine(dashedPen, v80next2.X, v80next2.Y, v80opp2.X, v80opp2.Y)
            g.DrawLine(dashedPen, v10next3.X, v10next3.Y, v10opp3.X, v10opp3.Y)
            g.DrawLine(dashedPen, v20next3.X, v20next3.Y, v20opp3.X, v20opp3.Y)
            g.DrawLine(dashedPen, v40next3.X, v40next3.Y, v40opp3.X, v40opp3.Y)
            g.DrawLine(dashedPen, v50next3.X, v50next3.Y, v50opp3.X, v50opp3.Y)
            g.DrawLine(dashedPen, v70next3.X, v70next3.Y, v70opp3.X, v70opp3.Y)
            g.DrawLine(dashedPen, v80next3.X, v80next3.Y, v80opp3.X, v80opp3.Y)
            g.DrawLine(dashedPen, v10next4.X, v10next4.Y, v10opp4.X, v10opp4.Y)
            g.DrawLine(dashedPen, v20next4.X, v20next4.Y, v20opp4.X, v20opp4.Y)
            g.DrawLine(dashedPen, v50next4.X, v50next4.Y, v50opp4.X, v50opp4.Y)
            g.DrawLine(dashedPen, v40next4.X, v40next4.Y, v40opp4.X, v40opp4.Y)
            g.DrawLine(dashedPen, v70next4.X, v70next4.Y, v70opp4.X, v70opp4.Y)
            g.DrawLine(dashedPen, v80next4.X, v80next4.Y, v80opp4.X, v80opp4.Y)

        End If
        ' Each solid ring is labelled where it crosses the four axes, with the text's top-left
        ' corner on the ring. The up and down labels share the centre column, and the left and
        ' right labels share the centre row.
        g.DrawString("30nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH - gd70))
        g.DrawString("60nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH - grdcosToY10))
        g.DrawString("90nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH - grdcosToY50))
        g.DrawString("120nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH - grdcosToX10))
        g.DrawString("150nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH - grdcosToX50))

        g.DrawString("30nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH + gd70))
        g.DrawString("60nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH + grdcosToY10))
        g.DrawString("90nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH + grdcosToY50))
        g.DrawString("120nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH + grdcosToX10))
        g.DrawString("150nm", aFont1, BrushColor, CSng(feetPP), CSng(theaterH + grdcosToX50))
        g.DrawString("30nm", aFont1, BrushColor, CSng(feetPP + gd70), CSng(theaterH))
        g.DrawString("60nm", aFont1, BrushColor, CSng(feetPP + grdcosToY10), CSng(theaterH))
        g.DrawString("90nm", aFont1, BrushColor, CSng(feetPP + grdcosToY50), CSng(theaterH))
        g.DrawString("120nm", aFont1, BrushColor, CSng(feetPP + grdcosToX10), CSng(theaterH))
        g.DrawString("150nm", aFont1, BrushColor, CSng(feetPP + grdcosToX50), CSng(theaterH))
        g.DrawString("30nm", aFont1, BrushColor, CSng(feetPP - gd70), CSng(theaterH))
        g.DrawString("60nm", aFont1, BrushColor, CSng(feetPP - grdcosToY10), CSng(theaterH))
        g.DrawString("90nm", aFont1, BrushColor, CSng(feetPP - grdcosToY50), CSng(theaterH))
        g.DrawString("120nm", aFont1, BrushColor, CSng(feetPP - grdcosToX10), CSng(theaterH))
        g.DrawString("150nm", aFont1, BrushColor, CSng(feetPP - grdcosToX50), CSng(theaterH))
        ' Fonts, pens, brush and Graphics are released here. The bitmap is not disposed, because
        ' it is the return value.
        aFont1.Dispose()
        aFont2.Dispose()
        redPen.Dispose()
        dashedPen.Dispose()
        BrushColor.Dispose()
        g.Dispose()
        Return Map
    End Function

    ''' <summary>
    ''' Draws airbase markers and labels onto the given bitmap and returns it. The tblABCoords list
    ''' is drawn first, then the objective-table airbases when blnThrFound is set.
    ''' </summary>
    Private Function DrawMapAirports(ByVal Map As Bitmap) As Bitmap
        Dim feetPPX As Integer
        Dim feetPPY As Integer

        Dim n As Integer
        Dim BrushColor As System.Drawing.Brush 'These are the pens and brushes used to draw the labels and dots for the airports
        Dim AptPen As System.Drawing.Brush
        Dim intColor As Integer
        Dim color2 As System.Drawing.Color
        Dim color3 As System.Drawing.Color
        Dim a As Integer
        Dim b As Integer
        Dim VHF As String

        Dim AptLabelFontSize As Integer
        Dim G As Graphics
        Dim objtype As Integer

        Dim Name As String
        Dim VHFFont, NameFont, VHFFontBOLD As Font
        Dim I As Integer

        Dim AptID As String
        Dim FalconX As String
        Dim FalconY As String

        Dim countx, county As Integer

        ' Uses the same zoom scheme as the bullseye overlay, plus a second, smaller size for the
        ' frequency and TCN lines; a small map at MapZoom 1 gives 14 and 8. FontSize is the shared
        ' field and keeps this value after the call.
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
                AptLabelFontSize = 14
            ElseIf MapZoom < 3 Then
                FontSize = 24
                AptLabelFontSize = 12
            Else
                FontSize = 16
                AptLabelFontSize = 10
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                AptLabelFontSize = 8
            ElseIf MapZoom < 3 Then
                FontSize = 12
                AptLabelFontSize = 6
            Else
                FontSize = 10
                AptLabelFontSize = 6
            End If
        End If
        ' VHFFontBOLD is regular weight at the small label size, while VHFFont and NameFont use
        ' the main size.
        VHFFontBOLD = New Font(FF, AptLabelFontSize, FontStyle.Regular)
        VHFFont = New Font(FF, FontSize, FontStyle.Regular)
        NameFont = New Font(FF, FontSize, FontStyle.Bold)


        color2 = Color.Lime    'set the color of airport labels and text
        color3 = Color.Lime
        ' The label colour follows the map background; color3 only fills AptPen.
        If chbWhiteMap.Checked = True Then
            color2 = Color.Lime
            color3 = Color.Blue
        Else
            color2 = Color.LightYellow
            color3 = Color.Blue
        End If

        BrushColor = New System.Drawing.SolidBrush(color2)
        AptPen = New System.Drawing.SolidBrush(color3)

        G = Graphics.FromImage(Map)
        ' The upper bound is inclusive, so tblABCoords must hold at least AptInTheater + 1
        ' entries. Only entries whose objType is 1 get past the check below.
        For I = 0 To AptInTheater        'just grab the airports and then determine what their type is in the falcon campaign file
            objtype = tblABCoords(I).objType

            If objtype <> 1 Then ' if not an airbase 
                Continue For      ' skip this iteration of this for loop, go to the 'next index in the For I = loop
            End If


            FalconX = CStr(tblABCoords(I).FalconX)
            FalconY = CStr(tblABCoords(I).FalconY)
            ' The UHF value is shown unless its string form is "0.000". In that case the VHF value
            ' is shown under the same test, and if both match, no frequency text is drawn.
            If CStr(tblABCoords(I).UHF) = "0.000" Then
                If CStr(tblABCoords(I).VHF) = "0.000" Then
                    VHF = ""
                Else
                    VHF = CStr(tblABCoords(I).VHF)
                End If
            Else
                VHF = CStr(tblABCoords(I).UHF)
            End If
            AptID = CStr(tblABCoords(I).TCN)

            ' A non-numeric coordinate falls back to 0, which puts the dot on a map edge instead
            ' of raising an error.
            If IsNumeric(FalconY) Then
                b = CInt(FalconY)
            Else
                b = 0
            End If
            If IsNumeric(FalconX) Then
                a = CInt(FalconX)
            Else
                a = 0
            End If
            'Convert the Falcon points to map pixels
            countx = CType(b / FeetPerPixel, Integer)
            ' Falcon Y becomes the pixel column, and Falcon X, subtracted from CampH, becomes the
            ' pixel row. For example, FalconX 200,000, FalconY 300,000, CampH 1,000,000 and
            ' FeetPerPixel 500 give column 600 and row 1600.
            county = CType((CampH - a) / FeetPerPixel, Integer)
            ' The marker is a 3x3 black square starting at (x-1, y-1), with its single centre
            ' pixel in the label colour.
            If blnDebug = True Then            'draw a debug box (mainly to show that the map is drawn to scale)
                G.FillRectangle(Brushes.Black, countx - 1, county - 1, 3, 3) 'And function as box around airport 
                G.FillRectangle(BrushColor, countx, county, 1, 1)
            End If
            ' Without a theater the marker is always drawn here. With a theater, markers come from
            ' DrawAirbase below and this block is skipped, although debug mode still draws its own
            ' box.
            If blnThrFound = False Then
                G.FillRectangle(Brushes.Black, countx - 1, county - 1, 3, 3) 'And function as box around airport 
                G.FillRectangle(BrushColor, countx, county, 1, 1)
            End If

            ' The labels stack below the dot. The name sits at +2,+2. The frequency sits 8 pixels
            ' right and FontSize + AptLabelFontSize + 6 down, and the TCN sits FontSize + 2 ×
            ' AptLabelFontSize + 10 down. With sizes 14 and 8, those rows are 28 and 40 pixels
            ' below the dot.
            If blnName = True Then
                G.DrawString(tblABCoords(I).Name, VHFFont, BrushColor, countx + 2, county + 2)   'draw the aiports with the name above and the VHF underneath the name if the user has selected these options
                G.DrawString(VHF, VHFFontBOLD, BrushColor, CType(countx + (2 * 4), Integer), CType(county + (FontSize + AptLabelFontSize + (3 * 2)), Integer))
                G.DrawString(AptID, VHFFontBOLD, BrushColor, CType(countx + (2 * 4), Integer), CType(county + (FontSize + (AptLabelFontSize * 2) + (5 * 2)), Integer))
            End If
            ' ICAO and IATA use the same anchor as the name, so texts switched on together are
            ' drawn over each other.
            If blnICAO = True Then G.DrawString(tblABCoords(I).ICAO, VHFFont, BrushColor, countx + 2, county + 2)
            If blnIATA = True Then G.DrawString(tblABCoords(I).IATA, VHFFont, BrushColor, countx + 2, county + 2)

        Next


        If blnThrFound = True Then        'draw the airbases from the objective table
            ' Empty slots are skipped. For each other objective, its entityType minus 100 indexes
            ' classTableEntries. When that entry's domain, class and type read 3, 4 and 1, the
            ' objective index is passed to DrawAirbase, and the bitmap it returns replaces Map.
            For n = 0 To ObjectiveTable.Length - 1
                If IsNothing(ObjectiveTable(n)) Then Continue For
                objtype = CType(ObjectiveTable(n).entityType, Integer) - 100
                Dim entityType, classID, entityID As Integer
                entityType = classTableEntries(objtype).vuClassData.classInfo_(vu_class.Domain)
                classID = classTableEntries(objtype).vuClassData.classInfo_(vu_class.Class)
                entityID = classTableEntries(objtype).vuClassData.classInfo_(vu_class.Type)
                If entityType = 3 Then
                    If classID = 4 Then
                        If entityID = 1 Then 'if an airbase then
                            Map = DrawAirbase(Map, n, False)
                        End If
                    End If
                End If

            Next
        End If
        ' Fonts, brushes and Graphics are released, and the drawn bitmap is returned to the
        ' caller.
        VHFFontBOLD.Dispose()
        VHFFont.Dispose()
        NameFont.Dispose()
        BrushColor.Dispose()
        AptPen.Dispose()
        G.Dispose()
        Return Map
    End Function

End Class
