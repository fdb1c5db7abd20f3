' Paints map overlays onto a campaign map bitmap held by the main form: a bullseye
' range-and-bearing grid, and airbase markers with their text labels. Both functions draw straight
' onto the bitmap they receive and return that same object, so a caller can chain them on one
' image. They read shared form state for scaling (FeetPerPixel, CampH, MapZoom, blnLargeMap) and
' overwrite the shared FontSize field on each call. Map pixels come from feet: X is feet divided
' by FeetPerPixel, and Y is first flipped against CampH so that north points up in the image.
Option Explicit On
Imports System.Math
Imports BMSUtils
Imports dbwdp

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#Region "Variables"

#End Region

#Region "Types"

#End Region

#End Region

    ''' <summary>
    ''' Draws the bullseye grid centred on the campaign bullseye. It draws solid rings every 30 nm
    ''' out to 150 nm, solid spokes every 30 degrees, and labels on each solid ring in the four axis
    ''' directions. When chbExtraLines is checked, it also draws dashed intermediate rings and
    ''' dashed spokes at every other 10 degrees. Angles run clockwise from the top of the image. The
    ''' bitmap passed in is the one drawn on and returned; nothing is copied.
    ''' </summary>
    Private Function DrawMapBullseye(ByVal Map As Bitmap) As Bitmap

        Dim rotatedImage As Bitmap
        ' Only the reference is copied, because Bitmap is a class. Every drawing below lands on
        ' the caller's Map.
        rotatedImage = Map

        Dim g As Graphics
        g = Graphics.FromImage(rotatedImage)
        Dim bsColor As Color
        ' Light blue is used on the white-map style and black otherwise. Brush and both pens share
        ' this colour.
        If chbWhiteMap.Checked = True Then
            bsColor = Color.LightBlue
        Else
            bsColor = Color.Black
        End If

        Dim sb As New SolidBrush(bsColor)
        Dim pMain As Pen = New Pen(bsColor, 2)
        Dim pAux As Pen = New Pen(bsColor, 1)
        ' The thin dashed pen is used for the optional extra rings and spokes. The 2-pixel solid
        ' pen is used for the main grid.
        pAux.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        pAux.DashCap = System.Drawing.Drawing2D.DashCap.Triangle

        ' Larger zoom values get smaller label text. This writes the shared FontSize field, which
        ' DrawMapAirports also overwrites with its own table.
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
        Dim fn As Font
        fn = New Font(FF, FontSize, FontStyle.Regular)
        Dim fnBold As Font
        fnBold = New Font(FF, FontSize, FontStyle.Bold)

        ' A campaign with no bullseye set (both coordinates zero) gets 512,512. This is written
        ' back into CampaignTable(0), so later readers see the default too.
        If (CampaignTable(0).BullseyeX = 0) And (CampaignTable(0).BullseyeY = 0) Then
            CampaignTable(0).BullseyeX = 512
            CampaignTable(0).BullseyeY = 512
        End If

        ' Only TheaterSizeX is tested, but both sizes are reset to 1024. This also keeps the
        ' division by TheaterSizeX below from being by zero.
        If CampaignTable(0).TheaterSizeX = 0 Then
            CampaignTable(0).TheaterSizeX = 1024
            CampaignTable(0).TheaterSizeY = 1024
        End If

        Dim tenNMradio As Integer
        ' Each numerator is the named range in feet, at about 6076 feet per nautical mile, and
        ' dividing by FeetPerPixel gives a radius in pixels. For example, with FeetPerPixel = 100,
        ' 60762 / 100 = 607.62, which converts to 608 pixels. CType rounds to the nearest integer
        ' rather than truncating.
        tenNMradio = CType((60762 / FeetPerPixel), Integer)
        Dim fifteenNMradio As Integer
        fifteenNMradio = CType((91143 / FeetPerPixel), Integer)
        Dim twentyNMradio As Integer
        twentyNMradio = CType((121524 / FeetPerPixel), Integer)
        Dim thirtyNMradio As Integer
        thirtyNMradio = CType((182288 / FeetPerPixel), Integer)
        Dim fortyNMradio As Integer
        fortyNMradio = CType((243048 / FeetPerPixel), Integer)
        Dim fortyFiveNMradio As Integer
        fortyFiveNMradio = CType((273429 / FeetPerPixel), Integer)
        Dim fiftyNMradio As Integer
        fiftyNMradio = CType((303810 / FeetPerPixel), Integer)
        Dim sixtyNMradio As Integer
        sixtyNMradio = CType((364576 / FeetPerPixel), Integer)
        Dim seventyNMradio As Integer
        seventyNMradio = CType((425334 / FeetPerPixel), Integer)
        Dim seventyFiveNMradio As Integer
        seventyFiveNMradio = CType((455715 / FeetPerPixel), Integer)
        Dim eightyNMradio As Integer
        eightyNMradio = CType((486096 / FeetPerPixel), Integer)
        Dim ninetyNMradio As Integer
        ninetyNMradio = CType((546864 / FeetPerPixel), Integer)
        Dim oneHundredNMradio As Integer
        oneHundredNMradio = CType((607621 / FeetPerPixel), Integer)
        Dim oneHundredFiveNMradio As Integer
        oneHundredFiveNMradio = CType((638002 / FeetPerPixel), Integer)
        Dim oneHundredTenNMradio As Integer
        oneHundredTenNMradio = CType((668383 / FeetPerPixel), Integer)
        Dim oneTwentyNMradio As Integer
        oneTwentyNMradio = CType((729152 / FeetPerPixel), Integer)
        Dim oneThirtyNMradio As Integer
        oneThirtyNMradio = CType((789907 / FeetPerPixel), Integer)
        Dim oneThirtyFiveNMradio As Integer
        oneThirtyFiveNMradio = CType((820288 / FeetPerPixel), Integer)
        Dim oneFortyNMradio As Integer
        oneFortyNMradio = CType((850669 / FeetPerPixel), Integer)
        Dim oneFiftyNMradio As Integer
        oneFiftyNMradio = CType((911431 / FeetPerPixel), Integer)
        Dim oneSixtyNMradio As Integer
        oneSixtyNMradio = CType((972193 / FeetPerPixel), Integer)
        Dim oneSixtyFiveNMradio As Integer
        oneSixtyFiveNMradio = CType((1002574 / FeetPerPixel), Integer)
        Dim oneSeventyNMradio As Integer
        oneSeventyNMradio = CType((1032955 / FeetPerPixel), Integer)
        Dim oneEightyNMradio As Integer
        oneEightyNMradio = CType((1093717 / FeetPerPixel), Integer)

        Dim BullX As Integer
        Dim TempY As Integer
        Dim BullY As Integer

        ' CampH / TheaterSizeX scales theater units into the same feet space as FeetPerPixel. Both
        ' axes use the X theater size here. For example, with TheaterSizeX = 1024 and BullseyeX =
        ' 512, the result is CampH / 2, the horizontal midpoint.
        TempY = CampH / CampaignTable(0).TheaterSizeX * CampaignTable(0).BullseyeX
        BullY = CampH / CampaignTable(0).TheaterSizeX * CampaignTable(0).BullseyeY
        ' The image's Y axis grows downward, so the northward value is subtracted from CampH to
        ' place larger Y values higher on the map.
        BullY = CampH - BullY

        ' Converts feet to pixels. The Integer assignments round the Double results, so the centre
        ' can be off by up to half a pixel.
        BullX = TempY / FeetPerPixel
        BullY = BullY / FeetPerPixel

        ' Dashed rings at 10, 20, 40, 50, 70, 80, 100, 110, 130 and 140 nm, all the ranges that
        ' are not multiples of 30 nm. DrawEllipse takes a bounding box, so the top-left corner is
        ' the centre minus the radius and the size is twice the radius.
        If chbExtraLines.Checked = True Then
            Dim Centre As Drawing.Point

            Centre.X = BullX - tenNMradio
            Centre.Y = BullY - tenNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, tenNMradio * 2, tenNMradio * 2)
            Centre.X = BullX - twentyNMradio
            Centre.Y = BullY - twentyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, twentyNMradio * 2, twentyNMradio * 2)
            Centre.X = BullX - fortyNMradio
            Centre.Y = BullY - fortyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, fortyNMradio * 2, fortyNMradio * 2)
            Centre.X = BullX - fiftyNMradio
            Centre.Y = BullY - fiftyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, fiftyNMradio * 2, fiftyNMradio * 2)
            Centre.X = BullX - seventyNMradio
            Centre.Y = BullY - seventyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, seventyNMradio * 2, seventyNMradio * 2)
            Centre.X = BullX - eightyNMradio
            Centre.Y = BullY - eightyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, eightyNMradio * 2, eightyNMradio * 2)
            Centre.X = BullX - oneHundredNMradio
            Centre.Y = BullY - oneHundredNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, oneHundredNMradio * 2, oneHundredNMradio * 2)
            Centre.X = BullX - oneHundredTenNMradio
            Centre.Y = BullY - oneHundredTenNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, oneHundredTenNMradio * 2, oneHundredTenNMradio * 2)
            Centre.X = BullX - oneThirtyNMradio
            Centre.Y = BullY - oneThirtyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, oneThirtyNMradio * 2, oneThirtyNMradio * 2)
            Centre.X = BullX - oneFortyNMradio
            Centre.Y = BullY - oneFortyNMradio
            g.DrawEllipse(pAux, Centre.X, Centre.Y, oneFortyNMradio * 2, oneFortyNMradio * 2)
        End If

        ' The solid rings at 30, 60, 90, 120 and 150 nm are always drawn, whatever the checkbox
        ' state.
        Dim Centre10 As Drawing.Point
        Centre10.X = BullX - thirtyNMradio
        Centre10.Y = BullY - thirtyNMradio
        g.DrawEllipse(pMain, Centre10.X, Centre10.Y, thirtyNMradio * 2, thirtyNMradio * 2)
        Centre10.X = BullX - sixtyNMradio
        Centre10.Y = BullY - sixtyNMradio
        g.DrawEllipse(pMain, Centre10.X, Centre10.Y, sixtyNMradio * 2, sixtyNMradio * 2)
        Centre10.X = BullX - ninetyNMradio
        Centre10.Y = BullY - ninetyNMradio
        g.DrawEllipse(pMain, Centre10.X, Centre10.Y, ninetyNMradio * 2, ninetyNMradio * 2)
        Centre10.X = BullX - oneTwentyNMradio
        Centre10.Y = BullY - oneTwentyNMradio
        g.DrawEllipse(pMain, Centre10.X, Centre10.Y, oneTwentyNMradio * 2, oneTwentyNMradio * 2)
        Centre10.X = BullX - oneFiftyNMradio
        Centre10.Y = BullY - oneFiftyNMradio
        g.DrawEllipse(pMain, Centre10.X, Centre10.Y, oneFiftyNMradio * 2, oneFiftyNMradio * 2)


        Dim onePixel, twoPixel As Drawing.Point
        Dim threePixel, fourPixel As Drawing.Point
        Dim sixPixel, sevenPixel As Drawing.Point
        Dim eightPixel, ninePixel As Drawing.Point
        Dim tenPixel, elevenPixel As Drawing.Point
        Dim twelvePixel, thirteenPixel As Drawing.Point
        Dim fourteenPixel, fifteenPixel As Drawing.Point
        Dim sixteenPixel, seventeenPixel As Drawing.Point
        Dim eighteenPixel, nineteenPixel As Drawing.Point
        Dim twentyPixel, twentyonePixel As Drawing.Point
        Dim twentytwoPixel, twentythreePixel As Drawing.Point
        Dim twentyfourPixel, twentyfivePixel As Drawing.Point
        Dim twentysixPixel, twentysevenPixel As Drawing.Point
        Dim twentyeightPixel, twentyninePixel As Drawing.Point
        Dim thirtyPixel, thirtyonePixel As Drawing.Point
        Dim thirtytwoPixel, thirtythreePixel As Drawing.Point
        Dim thirtyfourPixel, thirtyfivePixel As Drawing.Point
        Dim thirtysixPixel, thirtysevenPixel As Drawing.Point
        Dim thirtyeightPixel, thirtyninePixel As Drawing.Point
        Dim fortyPixel, fortyonePixel As Drawing.Point
        Dim fortytwoPixel, fortythreePixel As Drawing.Point
        Dim fortyfourPixel, fortyfivePixel As Drawing.Point
        Dim fortysixPixel, fortysevenPixel As Drawing.Point
        Dim fortyeightPixel, fortyninePixel As Drawing.Point
        Dim fiftyPixel, fiftyonePixel As Drawing.Point
        Dim fiftytwoPixel, fiftythreePixel As Drawing.Point
        Dim fiftyfourPixel, fiftyfivePixel As Drawing.Point
        Dim fiftysixPixel, fiftysevenPixel As Drawing.Point
        Dim fiftyeightPixel, fiftyninePixel As Drawing.Point
        Dim sixtyPixel, sixtyonePixel As Drawing.Point

        Dim six As Integer
        Dim Qout As Integer

        Dim ten As Integer
        Dim Qten As Integer

        Dim twenty As Integer
        Dim Qtwenty As Integer

        Dim thirty As Integer
        Dim Qthirty As Integer

        Dim fourty As Integer
        Dim Qfourty As Integer

        Dim fifty As Integer
        Dim Qfifty As Integer

        Dim outer10 As Integer
        Dim Qouter10 As Integer

        Dim outer20 As Integer
        Dim Qouter20 As Integer

        Dim outer30 As Integer
        Dim Qouter30 As Integer

        Dim outer40 As Integer
        Dim Qouter40 As Integer

        Dim outer50 As Integer
        Dim Qouter50 As Integer

        Dim outer60 As Integer
        Dim Qouter60 As Integer

        Dim outer70 As Integer
        Dim Qouter70 As Integer

        Dim outer80 As Integer
        Dim Qouter80 As Integer

        Dim qfortyfive As Integer

        ' Each pair holds the cosine and sine of an angle multiplied by a radius (tenNMradio for
        ' the inner set, oneEightyNMradio for the outer set). The angle is scaled by P.DTR before
        ' Cos and Sin. Abs strips the signs, so each point below picks its quadrant by adding or
        ' subtracting. The cosine part lies along the spoke's nearer axis and the sine part across
        ' it.
        six = CType(Abs(Cos(10.0F * P.DTR) * tenNMradio), Integer)
        Qout = CType(Abs(Sin(10.0F * P.DTR) * tenNMradio), Integer)

        ten = CType(Abs(Cos(20.0F * P.DTR) * tenNMradio), Integer)
        Qten = CType(Abs(Sin(20.0F * P.DTR) * tenNMradio), Integer)

        twenty = CType(Abs(Cos(40.0F * P.DTR) * tenNMradio), Integer)
        Qtwenty = CType(Abs(Sin(40.0F * P.DTR) * tenNMradio), Integer)

        thirty = CType(Abs(Cos(50.0F * P.DTR) * tenNMradio), Integer)
        Qthirty = CType(Abs(Sin(50.0F * P.DTR) * tenNMradio), Integer)

        fourty = CType(Abs(Cos(70.0F * P.DTR) * tenNMradio), Integer)
        Qfourty = CType(Abs(Sin(70.0F * P.DTR) * tenNMradio), Integer)

        fifty = CType(Abs(Cos(80.0F * P.DTR) * tenNMradio), Integer)
        Qfifty = CType(Abs(Sin(80.0F * P.DTR) * tenNMradio), Integer)

        outer10 = CType(Abs(Cos(10.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter10 = CType(Abs(Sin(10.0F * P.DTR) * oneEightyNMradio), Integer)

        outer20 = CType(Abs(Cos(20.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter20 = CType(Abs(Sin(20.0F * P.DTR) * oneEightyNMradio), Integer)

        outer30 = CType(Abs(Cos(30.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter30 = CType(Abs(Sin(30.0F * P.DTR) * oneEightyNMradio), Integer)

        outer40 = CType(Abs(Cos(40.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter40 = CType(Abs(Sin(40.0F * P.DTR) * oneEightyNMradio), Integer)

        outer50 = CType(Abs(Cos(50.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter50 = CType(Abs(Sin(50.0F * P.DTR) * oneEightyNMradio), Integer)

        outer60 = CType(Abs(Cos(60.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter60 = CType(Abs(Sin(60.0F * P.DTR) * oneEightyNMradio), Integer)

        outer70 = CType(Abs(Cos(70.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter70 = CType(Abs(Sin(70.0F * P.DTR) * oneEightyNMradio), Integer)

        outer80 = CType(Abs(Cos(80.0F * P.DTR) * oneEightyNMradio), Integer)
        Qouter80 = CType(Abs(Sin(80.0F * P.DTR) * oneEightyNMradio), Integer)

        qfortyfive = CType(Abs(Sin(45.0F * P.DTR) * oneEightyNMradio), Integer)

        ' These four points are where the vertical and horizontal axes cross the 180 nm radius.
        ' They become the two full-length solid lines through the bullseye.
        onePixel.X = BullX
        onePixel.Y = BullY - oneEightyNMradio
        twoPixel.X = BullX
        twoPixel.Y = BullY + oneEightyNMradio
        threePixel.X = BullX - oneEightyNMradio
        threePixel.Y = BullY
        fourPixel.X = BullX + oneEightyNMradio
        fourPixel.Y = BullY

        ' These are the points on the 10 nm circle at 10, 20, 40, 50, 70 and 80 degrees clockwise
        ' from the top. X adds the sine part and Y subtracts the cosine part. For example,
        ' sixPixel is right by Qout and up by six.
        sixPixel.X = BullX + Qout
        sixPixel.Y = BullY - six
        sevenPixel.X = BullX + Qten
        sevenPixel.Y = BullY - ten
        eightPixel.X = BullX + Qtwenty
        eightPixel.Y = BullY - twenty
        ninePixel.X = BullX + Qthirty
        ninePixel.Y = BullY - thirty
        tenPixel.X = BullX + Qfourty
        tenPixel.Y = BullY - fourty
        elevenPixel.X = BullX + Qfifty
        elevenPixel.Y = BullY - fifty


        ' The same angles measured from the right-hand axis give 100, 110, 130, 140, 160 and 170
        ' degrees. Here X adds the cosine part and Y adds the sine part.
        twelvePixel.X = BullX + six
        twelvePixel.Y = BullY + Qout
        thirteenPixel.X = BullX + ten
        thirteenPixel.Y = BullY + Qten
        fourteenPixel.X = BullX + twenty
        fourteenPixel.Y = BullY + Qtwenty
        fifteenPixel.X = BullX + thirty
        fifteenPixel.Y = BullY + Qthirty
        sixteenPixel.X = BullX + fourty
        sixteenPixel.Y = BullY + Qfourty
        seventeenPixel.X = BullX + fifty
        seventeenPixel.Y = BullY + Qfifty


        ' These are the inner points at 190, 200, 220, 230, 250 and 260 degrees. The last two
        ' switch to cosine on X because they lie nearer the left-hand axis.
        eighteenPixel.X = BullX - Qout
        eighteenPixel.Y = BullY + six
        nineteenPixel.X = BullX - Qten
        nineteenPixel.Y = BullY + ten
        twentyPixel.X = BullX - Qtwenty
        twentyPixel.Y = BullY + twenty
        twentyonePixel.X = BullX - Qthirty
        twentyonePixel.Y = BullY + thirty
        twentytwoPixel.X = BullX - ten
        twentytwoPixel.Y = BullY + Qten
        twentythreePixel.X = BullX - six
        twentythreePixel.Y = BullY + Qout


        ' These are the inner points at 280, 290, 320, 310, 340 and 350 degrees. They are not in
        ' angle order, but each one is paired below with the outer point at the same angle.
        twentyfourPixel.X = BullX - six
        twentyfourPixel.Y = BullY - Qout
        twentyfivePixel.X = BullX - ten
        twentyfivePixel.Y = BullY - Qten
        twentysixPixel.X = BullX - Qtwenty
        twentysixPixel.Y = BullY - twenty
        twentysevenPixel.X = BullX - Qthirty
        twentysevenPixel.Y = BullY - thirty
        twentyeightPixel.X = BullX - Qten
        twentyeightPixel.Y = BullY - ten
        twentyninePixel.X = BullX - Qout
        twentyninePixel.Y = BullY - six


        ' The outer points lie on the 180 nm circle at every 10 degrees in the first quadrant. 30
        ' and 60 degrees serve as solid spoke ends, and the rest are dashed spoke ends.
        thirtyPixel.X = BullX + Qouter10
        thirtyPixel.Y = BullY - outer10
        thirtyonePixel.X = BullX + Qouter20
        thirtyonePixel.Y = BullY - outer20
        thirtytwoPixel.X = BullX + Qouter30
        thirtytwoPixel.Y = BullY - outer30
        thirtythreePixel.X = BullX + Qouter40
        thirtythreePixel.Y = BullY - outer40
        thirtyfourPixel.X = BullX + Qouter50
        thirtyfourPixel.Y = BullY - outer50
        thirtyfivePixel.X = BullX + Qouter60
        thirtyfivePixel.Y = BullY - outer60
        thirtysixPixel.X = BullX + Qouter70
        thirtysixPixel.Y = BullY - outer70
        thirtysevenPixel.X = BullX + Qouter80
        thirtysevenPixel.Y = BullY - outer80

        ' The second-quadrant outer points fall at 100 to 170 degrees. fortythreePixel uses the
        ' 30-degree values with the axes swapped, which puts it at 150 degrees.
        thirtyeightPixel.X = BullX + outer10
        thirtyeightPixel.Y = BullY + Qouter10
        thirtyninePixel.X = BullX + outer20
        thirtyninePixel.Y = BullY + Qouter20
        fortyPixel.X = BullX + outer30
        fortyPixel.Y = BullY + Qouter30
        fortyonePixel.X = BullX + outer40
        fortyonePixel.Y = BullY + Qouter40
        fortytwoPixel.X = BullX + outer50
        fortytwoPixel.Y = BullY + Qouter50
        fortythreePixel.X = BullX + Qouter30
        fortythreePixel.Y = BullY + outer30
        fortyfourPixel.X = BullX + outer70
        fortyfourPixel.Y = BullY + Qouter70
        fortyfivePixel.X = BullX + outer80
        fortyfivePixel.Y = BullY + Qouter80

        ' The third-quadrant outer points cover 190 to 260 degrees. fortyeightPixel sits at 210
        ' degrees and fiftyonePixel at 240 degrees.
        fortysixPixel.X = BullX - Qouter10
        fortysixPixel.Y = BullY + outer10
        fortysevenPixel.X = BullX - Qouter20
        fortysevenPixel.Y = BullY + outer20
        fortyeightPixel.X = BullX - Qouter30
        fortyeightPixel.Y = BullY + outer30
        fortyninePixel.X = BullX - Qouter40
        fortyninePixel.Y = BullY + outer40
        fiftyPixel.X = BullX - Qouter50
        fiftyPixel.Y = BullY + outer50
        fiftyonePixel.X = BullX - outer30
        fiftyonePixel.Y = BullY + Qouter30
        fiftytwoPixel.X = BullX - outer20
        fiftytwoPixel.Y = BullY + Qouter20
        fiftythreePixel.X = BullX - outer10
        fiftythreePixel.Y = BullY + Qouter10

        ' The fourth-quadrant outer points cover 280 to 350 degrees. fiftysixPixel sits at 300
        ' degrees and fiftyninePixel at 330 degrees.
        fiftyfourPixel.X = BullX - outer10
        fiftyfourPixel.Y = BullY - Qouter10
        fiftyfivePixel.X = BullX - outer20
        fiftyfivePixel.Y = BullY - Qouter20
        fiftysixPixel.X = BullX - outer30
        fiftysixPixel.Y = BullY - Qouter30
        fiftysevenPixel.X = BullX - Qouter40
        fiftysevenPixel.Y = BullY - outer40
        fiftyeightPixel.X = BullX - Qouter50
        fiftyeightPixel.Y = BullY - outer50
        fiftyninePixel.X = BullX - Qouter30
        fiftyninePixel.Y = BullY - outer30
        sixtyPixel.X = BullX - Qouter20
        sixtyPixel.Y = BullY - outer20
        sixtyonePixel.X = BullX - Qouter10
        sixtyonePixel.Y = BullY - outer10

        Dim fortyfiveRSx As Integer
        Dim fortyfiveRSy As Integer

        Dim fortyfiveRex As Integer
        Dim fortyfiveRey As Integer

        Dim fortyfiveLSx As Integer
        Dim fortyfiveLSy As Integer

        Dim fortyfiveLex As Integer
        Dim fortyfiveLey As Integer

        fortyfiveRSx = BullX + qfortyfive
        fortyfiveRSy = BullY - qfortyfive

        fortyfiveRex = BullX - qfortyfive
        fortyfiveRey = BullY + qfortyfive

        fortyfiveLSx = BullX - qfortyfive
        fortyfiveLSy = BullY - qfortyfive

        fortyfiveLex = BullX + qfortyfive
        fortyfiveLey = BullY + qfortyfive


        'Draw the lines
        g.DrawLine(pMain, onePixel.X, onePixel.Y, twoPixel.X, twoPixel.Y)
        ' With the vertical line drawn just above, this completes the 0, 90, 180 and 270 degree
        ' spokes. Each spans 180 nm on both sides of the bullseye.
        g.DrawLine(pMain, threePixel.X, threePixel.Y, fourPixel.X, fourPixel.Y)

        ' These eight solid spokes run from the centre to 180 nm at 30, 60, 120, 150, 210, 240,
        ' 300 and 330 degrees. Together with the two axis lines, they give a solid spoke every 30
        ' degrees.
        g.DrawLine(pMain, BullX, BullY, thirtytwoPixel.X, thirtytwoPixel.Y)
        g.DrawLine(pMain, BullX, BullY, thirtyfivePixel.X, thirtyfivePixel.Y)
        g.DrawLine(pMain, BullX, BullY, fortyPixel.X, fortyPixel.Y)
        g.DrawLine(pMain, BullX, BullY, fortythreePixel.X, fortythreePixel.Y)
        g.DrawLine(pMain, BullX, BullY, fortyeightPixel.X, fortyeightPixel.Y)
        g.DrawLine(pMain, BullX, BullY, fiftyonePixel.X, fiftyonePixel.Y)
        g.DrawLine(pMain, BullX, BullY, fiftysixPixel.X, fiftysixPixel.Y)
        g.DrawLine(pMain, BullX, BullY, fiftyninePixel.X, fiftyninePixel.Y)

        ' Dashed spokes run from the 10 nm circle to the 180 nm circle, which leaves the area near
        ' the bullseye clear. Each line joins an inner and outer point at the same angle, and
        ' together they cover every 10-degree step that is not a multiple of 30.
        If chbExtraLines.Checked = True Then
            g.DrawLine(pAux, sixPixel.X, sixPixel.Y, thirtyPixel.X, thirtyPixel.Y)
            g.DrawLine(pAux, sevenPixel.X, sevenPixel.Y, thirtyonePixel.X, thirtyonePixel.Y)
            g.DrawLine(pAux, eightPixel.X, eightPixel.Y, thirtythreePixel.X, thirtythreePixel.Y)
            g.DrawLine(pAux, ninePixel.X, ninePixel.Y, thirtyfourPixel.X, thirtyfourPixel.Y)
            g.DrawLine(pAux, tenPixel.X, tenPixel.Y, thirtysixPixel.X, thirtysixPixel.Y)
            g.DrawLine(pAux, elevenPixel.X, elevenPixel.Y, thirtysevenPixel.X, thirtysevenPixel.Y)

            g.DrawLine(pAux, twelvePixel.X, twelvePixel.Y, thirtyeightPixel.X, thirtyeightPixel.Y)
            g.DrawLine(pAux, thirteenPixel.X, thirteenPixel.Y, thirtyninePixel.X, thirtyninePixel.Y)
            g.DrawLine(pAux, fourteenPixel.X, fourteenPixel.Y, fortyonePixel.X, fortyonePixel.Y)
            g.DrawLine(pAux, fifteenPixel.X, fifteenPixel.Y, fortytwoPixel.X, fortytwoPixel.Y)
            g.DrawLine(pAux, sixteenPixel.X, sixteenPixel.Y, fortyfourPixel.X, fortyfourPixel.Y)
            g.DrawLine(pAux, seventeenPixel.X, seventeenPixel.Y, fortyfivePixel.X, fortyfivePixel.Y)

            g.DrawLine(pAux, eighteenPixel.X, eighteenPixel.Y, fortysixPixel.X, fortysixPixel.Y)
            g.DrawLine(pAux, nineteenPixel.X, nineteenPixel.Y, fortysevenPixel.X, fortysevenPixel.Y)
            g.DrawLine(pAux, twentyPixel.X, twentyPixel.Y, fortyninePixel.X, fortyninePixel.Y)
            g.DrawLine(pAux, twentyonePixel.X, twentyonePixel.Y, fiftyPixel.X, fiftyPixel.Y)
            g.DrawLine(pAux, twentytwoPixel.X, twentytwoPixel.Y, fiftytwoPixel.X, fiftytwoPixel.Y)
            g.DrawLine(pAux, twentythreePixel.X, twentythreePixel.Y, fiftythreePixel.X, fiftythreePixel.Y)

            g.DrawLine(pAux, twentyfourPixel.X, twentyfourPixel.Y, fiftyfourPixel.X, fiftyfourPixel.Y)
            g.DrawLine(pAux, twentyfivePixel.X, twentyfivePixel.Y, fiftyfivePixel.X, fiftyfivePixel.Y)
            g.DrawLine(pAux, twentysixPixel.X, twentysixPixel.Y, fiftysevenPixel.X, fiftysevenPixel.Y)
            g.DrawLine(pAux, twentysevenPixel.X, twentysevenPixel.Y, fiftyeightPixel.X, fiftyeightPixel.Y)
            g.DrawLine(pAux, twentyeightPixel.X, twentyeightPixel.Y, sixtyPixel.X, sixtyPixel.Y)
            g.DrawLine(pAux, twentyninePixel.X, twentyninePixel.Y, sixtyonePixel.X, sixtyonePixel.Y)

        End If
        ' Each label's top-left corner sits where its ring meets the axis, so the text hangs just
        ' below or to the right of that crossing.
        g.DrawString("30nm", fn, sb, BullX, BullY - thirtyNMradio)
        g.DrawString("60nm", fn, sb, BullX, BullY - sixtyNMradio)
        g.DrawString("90nm", fn, sb, BullX, BullY - ninetyNMradio)
        g.DrawString("120nm", fn, sb, BullX, BullY - oneTwentyNMradio)
        g.DrawString("150nm", fn, sb, BullX, BullY - oneFiftyNMradio)


        g.DrawString("30nm", fn, sb, BullX, BullY + thirtyNMradio)
        g.DrawString("60nm", fn, sb, BullX, BullY + sixtyNMradio)
        g.DrawString("90nm", fn, sb, BullX, BullY + ninetyNMradio)
        g.DrawString("120nm", fn, sb, BullX, BullY + oneTwentyNMradio)
        g.DrawString("150nm", fn, sb, BullX, BullY + oneFiftyNMradio)

        g.DrawString("30nm", fn, sb, BullX + thirtyNMradio, BullY)
        g.DrawString("60nm", fn, sb, BullX + sixtyNMradio, BullY)
        g.DrawString("90nm", fn, sb, BullX + ninetyNMradio, BullY)
        g.DrawString("120nm", fn, sb, BullX + oneTwentyNMradio, BullY)
        g.DrawString("150nm", fn, sb, BullX + oneFiftyNMradio, BullY)

        g.DrawString("30nm", fn, sb, BullX - thirtyNMradio, BullY)
        g.DrawString("60nm", fn, sb, BullX - sixtyNMradio, BullY)
        g.DrawString("90nm", fn, sb, BullX - ninetyNMradio, BullY)
        g.DrawString("120nm", fn, sb, BullX - oneTwentyNMradio, BullY)
        g.DrawString("150nm", fn, sb, BullX - oneFiftyNMradio, BullY)

        ' Fonts, pens, brush and the Graphics object are released here. The bitmap itself is
        ' returned undisposed for the caller.
        fnBold.Dispose()
        fn.Dispose()
        pAux.Dispose()
        pMain.Dispose()
        sb.Dispose()
        g.Dispose()

        Return rotatedImage

    End Function

    ''' <summary>
    ''' Draws airbase markers and labels from tblABCoords onto the given bitmap and returns it.
    ''' Radio and TACAN text comes from arrStatIls when a matching campaign entry is found, and from
    ''' the entry's own string fields otherwise. When blnThrFound is set, it instead hands airbase
    ''' objectives to DrawObjective.
    ''' </summary>
    Private Function DrawMapAirports(ByVal Map As Bitmap) As Bitmap
        '
        ' Airbases
        '
        Dim CampId As Integer
        ' x is reused three times: first as an AirportTable row, then as a pixel column, then as
        ' the ObjectiveTable loop index. Check each use before changing its type or scope.
        Dim ZIndex As Integer
        Dim LocIndex As Integer
        Dim i As Integer
        Dim y As Integer
        Dim x As Integer
        Dim FalconX As Single
        Dim FalconY As Single

        Dim ZCoord, TextBlock1, TextBlock2 As String
        ZCoord = ""

        Dim tblI As Integer

        ' FontSize sets the main label size. tblI sets both the smaller detail font and the line
        ' spacing of the detail lines under each name.
        If blnLargeMap = True Then
            If MapZoom < 2 Then
                FontSize = 28
                tblI = 14
            ElseIf MapZoom < 3 Then
                FontSize = 24
                tblI = 12
            Else
                FontSize = 16
                tblI = 10
            End If
        Else
            If MapZoom < 2 Then
                FontSize = 14
                tblI = 8
            ElseIf MapZoom < 3 Then
                FontSize = 12
                tblI = 6
            Else
                FontSize = 10
                tblI = 6
            End If
        End If

        Dim fnName As Font
        fnName = New Font(FF, tblI, FontStyle.Regular)
        Dim fnTexts As Font
        fnTexts = New Font(FF, FontSize, FontStyle.Regular)
        Dim fnNames As Font
        fnNames = New Font(FF, FontSize, FontStyle.Bold)
        Dim drawBrush As Color
        Dim drawString As Color
        ' drawBrush is only the starting colour. A recognised cboTextColor choice below replaces
        ' it on the same brush.
        If chbWhiteMap.Checked = True Then
            drawBrush = Color.Lime
            drawString = Color.Blue
        Else
            drawBrush = Color.LightYellow
            drawString = Color.Blue
        End If

        Dim sb As New SolidBrush(drawBrush)
        Dim ss As New SolidBrush(drawString)

        Dim g As Graphics
        g = Graphics.FromImage(Map)
        ' Any text other than these three leaves the white-map-based colour in place.
        If cboTextColor.Text = "White" Then
            sb.Color = Color.White
        ElseIf cboTextColor.Text = "Black" Then
            sb.Color = Color.Black
        ElseIf cboTextColor.Text = "ONC" Then
            sb.Color = Color.FromArgb(255, 77, 54, 126)
        End If


        'DrawCoordinates
        For i = 0 To (tblABCoords.Length - 1)
            ' Only entries with objType 1 are drawn. ZIndex and ZCoord are reset for each entry so
            ' that values from a previous airbase cannot leak into this one.
            If tblABCoords(i).objType = 1 Then
                ZIndex = -1
                ZCoord = ""
                LocIndex = tblABCoords(i).ID
                x = GetAirportRow(LocIndex)
                ' Row 0 and rows outside AirportTable count as not found. The campaign id then
                ' becomes -1 and the elevation text stays empty.
                If x > 0 And x < AirportTable.Length Then
                    CampId = AirportTable(x).campId
                    ' The elevation gets a trailing apostrophe as a feet mark, for example 120
                    ' becomes "120'".
                    ZCoord = CType(AirportTable(x).z, String) + "'"

                Else
                    CampId = -1
                End If

                ' This is a linear search that keeps the first arrStatIls entry with the same
                ' campaign id. If none matches, ZIndex stays -1 and the fallback branch is used.
                For y = 0 To arrStatIls.Length - 1
                    If CampId = arrStatIls(y).CampId Then
                        ZIndex = y
                        Exit For
                    End If
                Next
                FalconX = tblABCoords(i).FalconX
                FalconY = tblABCoords(i).FalconY
                If ZIndex <> -1 Then
                    ' When MinorPart exceeds 34, only the approach UHF is shown. Otherwise UHF is
                    ' preferred, then VHF, then no text if both are zero. Dividing by 1000 gives a
                    ' Double, so 251000 shows as "TWR 251" and 123450 as "TWR 123.45".
                    If MinorPart > 34 Then
                        TextBlock1 = "APP " & arrStatIls(ZIndex).ApproachUHF / 1000
                    Else
                        If arrStatIls(ZIndex).UHF = 0 Then
                            If arrStatIls(ZIndex).VHF = 0 Then
                                TextBlock1 = ""
                            Else
                                TextBlock1 = "TWR " & arrStatIls(ZIndex).VHF / 1000
                            End If
                        Else
                            TextBlock1 = "TWR " & arrStatIls(ZIndex).UHF / 1000
                        End If

                    End If
                    ' TACAN text, such as channel and band in brackets, is shown only when the
                    ' station has a positive range.
                    If arrStatIls(ZIndex).TCN_Range > 0 Then
                        TextBlock2 = "(" & arrStatIls(ZIndex).TCN_Channel & " " & arrStatIls(ZIndex).TCN_Band & ")"
                    Else
                        TextBlock2 = ""
                    End If
                Else
                    ' The fallback uses the preformatted frequency strings, compared as text
                    ' against "0.000". The "T " prefix is added on this path whatever value was
                    ' chosen.
                    If tblABCoords(i).UHF = "0.000" Then
                        If tblABCoords(i).VHF = "0.000" Then
                            TextBlock1 = ""
                        Else
                            TextBlock1 = tblABCoords(i).VHF
                        End If

                    Else
                        TextBlock1 = tblABCoords(i).UHF
                    End If
                    TextBlock1 = "T " & TextBlock1
                    TextBlock2 = tblABCoords(i).TCN
                End If
                ' Elevation text comes first in the second detail line, even when the TACAN part
                ' is empty.
                TextBlock2 = ZCoord & "  " & TextBlock2

                ' This is the same feet-to-pixel mapping as the bullseye, with Y flipped against
                ' CampH. For example, FalconX 512000 with FeetPerPixel 500 gives x = 1024. The "-
                ' 0" does not change the value.
                x = CType((FalconX / FeetPerPixel) - 0, Integer)
                y = CType(((CampH - FalconY) / FeetPerPixel) - 0, Integer)

                ' The marker is a 3x3 black square with a single centre pixel in the text colour.
                ' It is drawn in debug mode, and also whenever blnThrFound is false, so both
                ' conditions may draw it twice on the same spot.
                If blnDebug = True Then
                    g.FillRectangle(Brushes.Black, x - 1, y - 1, 3, 3)
                    g.FillRectangle(sb, x, y, 1, 1)

                End If

                If blnThrFound = False Then
                    g.FillRectangle(Brushes.Black, x - 1, y - 1, 3, 3)
                    g.FillRectangle(sb, x, y, 1, 1)
                End If

                ' The name sits just below and right of the marker, with two detail lines
                ' underneath. For example, on the small map at zoom below 2 (FontSize 14, tblI 8),
                ' TextBlock2 is at y+22 and TextBlock1 at y+36.
                If blnName = True Then
                    g.DrawString(tblABCoords(i).Name, fnTexts, sb, x + 2, y + 2)
                    g.DrawString(TextBlock2, fnName, sb, x + 8, y + FontSize + tblI)
                    g.DrawString(TextBlock1, fnName, sb, x + 8, y + FontSize + (tblI * 2) + 6)
                End If

                ' ICAO and IATA codes use the same position as the name, so enabling more than one
                ' of these options overlaps the text.
                If blnICAO = True Then
                    g.DrawString(tblABCoords(i).ICAO, fnTexts, sb, x + 2, y + 2)
                End If

                If blnIATA = True Then
                    g.DrawString(tblABCoords(i).IATA, fnTexts, sb, x + 2, y + 2)
                End If

            End If
        Next

        ' Here airbases are drawn through DrawObjective instead. Each non-empty objective's
        ' entityType, minus 100, indexes classTableEntries, and only class data 3, 4, 1 is drawn.
        If (blnThrFound) Then
            Dim entityType As Integer
            Dim mainClass As Integer
            Dim subClass As Integer
            Dim specClass As Integer

            For x = 0 To (ObjectiveTable.Length - 1)

                If Not IsNothing(ObjectiveTable(x)) Then
                    entityType = ObjectiveTable(x).entityType - 100
                    ' Indexes outside classTableEntries get -1 for all three class values, so the
                    ' match test below fails and the objective is skipped.
                    If ((entityType >= 0) And (entityType < classTableEntries.Length)) Then
                        mainClass = classTableEntries(entityType).vuClassData.classInfo_(0)
                        subClass = classTableEntries(entityType).vuClassData.classInfo_(1)
                        specClass = classTableEntries(entityType).vuClassData.classInfo_(2)
                    Else
                        mainClass = -1
                        subClass = -1
                        specClass = -1
                    End If

                    If ((mainClass = 3) AndAlso (subClass = 4) AndAlso (specClass = 1)) Then
                        ' Map is reassigned to whatever DrawObjective returns, and that bitmap is
                        ' the one returned at the end.
                        Map = DrawObjective(Map, x, False)
                    End If
                End If
            Next

        End If

        ' The drawing resources created above are released. The returned bitmap stays owned by the
        ' caller.
        ss.Dispose()
        sb.Dispose()
        fnNames.Dispose()
        fnTexts.Dispose()
        fnName.Dispose()
        g.Dispose()

        Return Map
    End Function

End Class
