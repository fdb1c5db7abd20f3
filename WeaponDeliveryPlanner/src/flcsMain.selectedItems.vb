Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one airbase, ObjectiveTable(objNr), onto Map and returns the same Bitmap object that
    ''' was passed in, not a copy. The colour comes from the objective's current owner and the icon
    ''' from its class data. A missing icon image falls back to a small square marker. When Names is
    ''' True, the objective's name is written at its position.
    ''' </summary>
    Public Function DrawAirbase(Map As Bitmap, objNr As Integer, Names As Boolean) As Bitmap
        ' ObjX and ObjY hold the base's pixel position on Map. They are set once, before any
        ' branch, and every icon, marker and label call below reads the same pair, so the anchor
        ' point changes in one place. If a scaled coordinate falls outside the Integer range, the
        ' assignment throws an OverflowException before anything is drawn.
        Dim ObjX, ObjY As Integer
        ' teamColor is assigned on both paths of the TeamTable test below, so the colour chain
        ' never reads its default. Only this value picks the colour block. The owner number itself
        ' is not consulted again after that test.
        Dim teamColor As Integer
        Dim CurRow As Integer
        ' EntityClassId links the two lookup tables. The objective's entityType leads to a class
        ' entry, that entry's dataType leads to an ObjectDataEntries row, and that row's IconIndex
        ' chooses the icon. A class entry with a different dataType therefore changes the drawn
        ' icon without raising any error.
        Dim EntityClassId As Integer
        ' ScaleFactor is map pixels per theater unit. Traced case: a theater 4096 wide drawn onto
        ' a 1024-pixel map gives 1024 / 4096 = 0.25, so an objective at x 3000 lands at ObjX 750.
        ' With integer operands VB's / operator yields a Double, so a map narrower than the
        ' theater still gets a fraction, not 0.
        Dim ScaleFactor As Double
        Dim StartY As Integer
        ' Graphics.FromImage draws straight into Map, so every icon and label lands in the
        ' caller's bitmap. It throws for bitmaps with an indexed pixel format, so Map must use a
        ' non-indexed format.
        Dim g As Graphics = Graphics.FromImage(Map)

        ' A theater width below 1024 is replaced by a fixed size: 2048 when blnLargeThr is True,
        ' otherwise 1024. Any width of 1024 or more is used as it stands. This value is the
        ' divisor for all map scaling below, so it must never reach zero.
        Dim stndDrawSize = If(CampaignTable(0).TheaterSizeX < 1024, If(blnLargeThr = True, 2048, 1024), CampaignTable(0).TheaterSizeX)
        ' One factor scales both axes, taken from Map.Width alone. The bitmap's height is assumed
        ' to cover the same theater extent. For example, a 2048-pixel-wide map of a 1024 theater
        ' gives 2.0, and a 512-pixel map gives 0.5.
        ScaleFactor = Map.Width / stndDrawSize
        ' Assigning the Double product to an Integer rounds it the way CInt does, with halves
        ' going to the even neighbour. For example, x 1001 at scale 0.5 gives 500.5, which becomes
        ' 500.
        ObjX = ObjectiveTable(objNr).x * ScaleFactor
        ' Theater y grows upward but bitmap y grows downward, so the scaled y is subtracted from
        ' the bitmap height. For example, with height 1024, y 100 and scale 0.5, ObjY is 1024 - 50
        ' = 974.
        ObjY = Map.Height - ObjectiveTable(objNr).y * ScaleFactor
        ' objClassId is computed once and feeds both reads from classTableEntries, so CurRow and
        ' EntityClassId always come from the same class entry. For example, entityType 105 gives
        ' objClassId 5, and both values are read from classTableEntries(5). ObjectiveTable(objNr)
        ' has already been read by then, so an objNr outside that table throws at the ObjX line.
        Dim objClassId As Integer
        ' The owner is looked up by the objective's id, not by objNr. The result indexes TeamTable
        ' directly, so it must lie within that table's bounds.
        Dim owner = GetObjCurrentOwner(ObjectiveTable(objNr).id)
        ' An empty TeamTable slot for the owner is treated as team colour 0, so it draws with the
        ' White icon set below.
        If Not IsNothing(TeamTable(owner)) Then
            ' The owner's stored teamColor is copied into this local, and the whole colour chain
            ' tests only this copy. For example, a stored teamColor of 6 sends drawing into the
            ' Red block. Reaching this line also means owner was a valid TeamTable index, because
            ' the test above would otherwise have thrown.
            teamColor = TeamTable(owner).teamColor
        Else
            ' From here on, an empty TeamTable entry and an owner whose stored teamColor really is
            ' 0 cannot be told apart. Both take exactly the same White path, with the same icons
            ' and the same fallback marker.
            teamColor = 0
        End If
        ' classTableEntries is indexed by entityType minus 100. An entityType of 100 maps to entry
        ' 0, and any value below 100 gives a negative index.
        objClassId = ObjectiveTable(objNr).entityType - 100
        ' Two reads on this line can throw before anything is drawn. classTableEntries(objClassId)
        ' throws when objClassId lies outside that table, and classInfo_(3) throws when the
        ' entry's classInfo_ array has fewer than four elements. If either throws, Map has not yet
        ' been changed.
        CurRow = classTableEntries(objClassId).vuClassData.classInfo_(3)
        ' dataType from the class entry is the index into ObjectDataEntries. A class entry that
        ' points past that table throws before anything is drawn.
        EntityClassId = classTableEntries(objClassId).dataType
        ' IconIndex alone picks the icon shape. Only 10000 to 10007 and 10108 to 10116 have icons
        ' below. Every other value draws the square marker in whichever colour block applies.
        Dim objImgIdx As Integer = ObjectDataEntries(EntityClassId).IconIndex
        ' teamColor 0 to 7 each select one colour family of icon variables: White, Green, Blue,
        ' Brown, Orange, Yellow, Red and Gray, in that order. Any other value skips all icons and
        ' draws the marker in the final Else. Within each colour block the index-to-icon layout is
        ' identical, so adding an icon index means adding a branch to all eight blocks.
        If teamColor = 0 Then

            ' Each test is an exact equality on objImgIdx, and the first match ends the chain, so
            ' the order of the branches does not change the result. The recognised values form two
            ' runs with a gap between them. A value such as 10050 matches no branch and reaches
            ' the marker in the final Else.
            If objImgIdx = 10000 Then
                ' The Nothing test is made per icon variable. Within one colour block, a single
                ' unloaded image turns only that index into a marker, while every other index in
                ' the block still draws its image.
                If IsNothing(IconAstripHorzWhite) = True Then
                    ' Fallback marker when the icon image is not loaded: a 3 by 3 BrushApt2 square
                    ' whose top-left corner is at (ObjX, ObjY - 3), with a 1 by 1 dot at its
                    ' centre pixel (ObjX + 1, ObjY - 2). The square therefore sits above and to
                    ' the right of the base's point, not centred on it. No other colour's icon is
                    ' tried in its place.
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' Traced marker with ObjX 500 and ObjY 974: the square fills columns 500 to
                    ' 502 and rows 971 to 973, then the dot repaints pixel (501, 972). The dot
                    ' stays visible only because it is painted after the square; in the reverse
                    ' order the square would cover it. Row 974, the base's own row, stays
                    ' unpainted.
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' The icon is centred on the point by subtracting half its size. CInt rounds
                    ' half to even, so odd sizes shift unevenly. A width of 15 gives 7.5, rounded
                    ' to 8, while 13 gives 6.5, rounded to 6. Passing explicit width and height
                    ' draws at the bitmap's pixel size regardless of its DPI setting. Parts
                    ' falling outside Map are clipped by GDI+.
                    g.DrawImage(IconAstripHorzWhite, ObjX - CInt(IconAstripHorzWhite.Width / 2), ObjY - CInt(IconAstripHorzWhite.Height / 2), IconAstripHorzWhite.Width, IconAstripHorzWhite.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                ' The marker's brushes do not depend on teamColor. Every block fills the square
                ' with BrushApt2 and, except at index 10114, the dot with BrushTeam0. A base whose
                ' image is absent therefore looks the same whichever team owns it; only a loaded
                ' icon shows the owner's colour.
                If IsNothing(IconAstripVertWhite) = True Then
                    ' Near the top edge, the square can fall partly off the bitmap. ObjY 1 gives
                    ' rows -2 to 0, and only row 0 is painted. GDI+ clips the rest without raising
                    ' an error, which is why no bounds check is made before these calls.
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The dot sits at the square's centre only because the square is 3 pixels
                    ' wide. If the square grows, the dot must move with it. For example, a 5 by 5
                    ' square at (ObjX, ObjY - 5) has its centre at (ObjX + 2, ObjY - 3).
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Centring traced for even sizes: an image 20 wide and 10 high gets offsets 10
                    ' and 5. It covers columns ObjX - 10 to ObjX + 9 and rows ObjY - 5 to ObjY +
                    ' 4, so it extends one pixel further to the left and above than to the right
                    ' and below.
                    g.DrawImage(IconAstripVertWhite, ObjX - CInt(IconAstripVertWhite.Width / 2), ObjY - CInt(IconAstripVertWhite.Height / 2), IconAstripVertWhite.Width, IconAstripVertWhite.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                ' IsNothing(...) = True is the same test as checking the variable with Is Nothing.
                ' The comparison with True adds no further condition.
                If IsNothing(IconAstrip135White) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' The offsets come from the image's own Width and Height. Images of different
                    ' sizes therefore all centre on the same base point, including differently
                    ' sized images for one index across colours, without any per-image constants.
                    g.DrawImage(IconAstrip135White, ObjX - CInt(IconAstrip135White.Width / 2), ObjY - CInt(IconAstrip135White.Height / 2), IconAstrip135White.Width, IconAstrip135White.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45White) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' ObjX, ObjY and the CInt offsets are all Integers, so this call resolves to
                    ' the DrawImage overload that takes an Integer position and size. The icon
                    ' therefore always lands on whole pixels.
                    g.DrawImage(IconAstrip45White, ObjX - CInt(IconAstrip45White.Width / 2), ObjY - CInt(IconAstrip45White.Height / 2), IconAstrip45White.Width, IconAstrip45White.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' The drawn image depends only on teamColor and objImgIdx. The base's
                    ' position, name and objNr play no part in the choice, so two bases with the
                    ' same owner colour and IconIndex draw the same image, each at its own point.
                    g.DrawImage(IconLngHorzWhite, ObjX - CInt(IconLngHorzWhite.Width / 2), ObjY - CInt(IconLngHorzWhite.Height / 2), IconLngHorzWhite.Width, IconLngHorzWhite.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' DrawImage composites the icon over whatever Map already holds at that spot
                    ' and does not clear the area first. An icon placed over an earlier base
                    ' therefore covers it wherever the new image's pixels are opaque.
                    g.DrawImage(IconLngVertWhite, ObjX - CInt(IconLngVertWhite.Width / 2), ObjY - CInt(IconLngVertWhite.Height / 2), IconLngVertWhite.Width, IconLngVertWhite.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                ' The test catches only a variable that holds Nothing. An Image that has been
                ' disposed but is still assigned passes the test, and DrawImage then throws. Icon
                ' images must stay undisposed for as long as this method can be called.
                If IsNothing(IconLng45White) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45White, ObjX - CInt(IconLng45White.Width / 2), ObjY - CInt(IconLng45White.Height / 2), IconLng45White.Width, IconLng45White.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135White) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Centring traced for odd sizes: a 13 by 13 image gets offset 6 both ways and
                    ' spans ObjX - 6 to ObjX + 6, exactly centred. A 15-wide image gets offset 8
                    ' and spans ObjX - 8 to ObjX + 6, one pixel left of centre.
                    g.DrawImage(IconLng135White, ObjX - CInt(IconLng135White.Width / 2), ObjY - CInt(IconLng135White.Height / 2), IconLng135White.Width, IconLng135White.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                ' This branch opens the second run of recognised indices. The 100 values from
                ' 10008 to 10107 have no branch in any block, so a base with one of them always
                ' draws the marker.
                If IsNothing(IconSeoulWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulWhite, ObjX - CInt(IconSeoulWhite.Width / 2), ObjY - CInt(IconSeoulWhite.Height / 2), IconSeoulWhite.Width, IconSeoulWhite.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblWhite, ObjX - CInt(IconVertDblWhite.Width / 2), ObjY - CInt(IconVertDblWhite.Height / 2), IconVertDblWhite.Width, IconVertDblWhite.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonWhite, ObjX - CInt(IconSunchonWhite.Width / 2), ObjY - CInt(IconSunchonWhite.Height / 2), IconSunchonWhite.Width, IconSunchonWhite.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonWhite, ObjX - CInt(IconPanghyonWhite.Width / 2), ObjY - CInt(IconPanghyonWhite.Height / 2), IconPanghyonWhite.Width, IconPanghyonWhite.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanWhite, ObjX - CInt(IconKunsanWhite.Width / 2), ObjY - CInt(IconKunsanWhite.Height / 2), IconKunsanWhite.Width, IconKunsanWhite.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoWhite, ObjX - CInt(IconKimpoWhite.Width / 2), ObjY - CInt(IconKimpoWhite.Height / 2), IconKimpoWhite.Width, IconKimpoWhite.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                ' At this index only the dot brush differs. The square still uses BrushApt2, so
                ' the two marker kinds share their outline and differ only at the single centre
                ' pixel.
                If IsNothing(IconOnchonWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' Unlike the other indices, this fallback fills the centre dot with BrushTeam1
                    ' instead of BrushTeam0. The same holds for index 10114 in every colour block,
                    ' and merging branches into a shared helper must keep that difference.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Once IconOnchonWhite is loaded, index 10114 draws exactly like every other
                    ' index. The BrushTeam1 difference exists only on the path where the image is
                    ' Nothing.
                    g.DrawImage(IconOnchonWhite, ObjX - CInt(IconOnchonWhite.Width / 2), ObjY - CInt(IconOnchonWhite.Height / 2), IconOnchonWhite.Width, IconOnchonWhite.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanWhite, ObjX - CInt(IconToksanWhite.Width / 2), ObjY - CInt(IconToksanWhite.Height / 2), IconToksanWhite.Width, IconToksanWhite.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                ' 10116 is the highest index any block recognises. 10117 and every larger value
                ' reach the marker in the final Else of whichever colour block applies.
                If IsNothing(IconWonsanWhite) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanWhite, ObjX - CInt(IconWonsanWhite.Width / 2), ObjY - CInt(IconWonsanWhite.Height / 2), IconWonsanWhite.Width, IconWonsanWhite.Height)
                End If
            Else
                ' Icon indices without a branch above always get the marker, even when icon images
                ' are loaded.
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                ' Values that end here include 9999, 10008, 10107 and 10117. Each draws the same
                ' square and dot as an absent image at any recognised index other than 10114.
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 1 Then
            ' Team colour 1 uses the Green icon set with the same index layout and fallback as the
            ' White block.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzGreen) = True Then
                    ' Bottom edge traced: on a 1024-high map, y 0 gives ObjY 1024, one row past
                    ' the last row, 1023. The square here covers rows 1021 to 1023, so it stays
                    ' fully visible even though ObjY itself lies off the bitmap.
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' For the same y 0, a centred image 10 high spans rows 1019 to 1028. Only its
                    ' upper five rows, 1019 to 1023, appear; the rest falls below the bitmap and
                    ' is clipped.
                    g.DrawImage(IconAstripHorzGreen, ObjX - CInt(IconAstripHorzGreen.Width / 2), ObjY - CInt(IconAstripHorzGreen.Height / 2), IconAstripHorzGreen.Width, IconAstripHorzGreen.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertGreen) = True Then
                    ' Right edge traced: with a 1024 theater on a 2048-wide map, scale 2.0 and x
                    ' 1024 give ObjX 2048, one past the last column, 2047. The square at columns
                    ' 2048 to 2050 then lies wholly outside and nothing shows, while a centred
                    ' image at the same point still shows its left half.
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Left edge traced: x 0 gives ObjX 0, so a 20-wide image starts at column -10
                    ' and loses its left ten columns. The marker square at columns 0 to 2 stays
                    ' whole.
                    g.DrawImage(IconAstripVertGreen, ObjX - CInt(IconAstripVertGreen.Width / 2), ObjY - CInt(IconAstripVertGreen.Height / 2), IconAstripVertGreen.Width, IconAstripVertGreen.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Green) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' At scale 0.5, x 1000 and x 1001 both give ObjX 500, because 500.5 rounds to
                    ' the even neighbour. Two objectives one theater unit apart can therefore draw
                    ' on exactly the same pixels, and the later call covers the earlier one.
                    g.DrawImage(IconAstrip135Green, ObjX - CInt(IconAstrip135Green.Width / 2), ObjY - CInt(IconAstrip135Green.Height / 2), IconAstrip135Green.Width, IconAstrip135Green.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Green) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip45Green, ObjX - CInt(IconAstrip45Green.Width / 2), ObjY - CInt(IconAstrip45Green.Height / 2), IconAstrip45Green.Width, IconAstrip45Green.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' At scale 2.0 a whole-number x always gives an even ObjX; for example, x 37
                    ' gives 74. No rounding happens, and adjacent theater units sit two pixels
                    ' apart.
                    g.DrawImage(IconLngHorzGreen, ObjX - CInt(IconLngHorzGreen.Width / 2), ObjY - CInt(IconLngHorzGreen.Height / 2), IconLngHorzGreen.Width, IconLngHorzGreen.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertGreen, ObjX - CInt(IconLngVertGreen.Width / 2), ObjY - CInt(IconLngVertGreen.Height / 2), IconLngVertGreen.Width, IconLngVertGreen.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Green) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Green, ObjX - CInt(IconLng45Green.Width / 2), ObjY - CInt(IconLng45Green.Height / 2), IconLng45Green.Width, IconLng45Green.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Green) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Green, ObjX - CInt(IconLng135Green.Width / 2), ObjY - CInt(IconLng135Green.Height / 2), IconLng135Green.Width, IconLng135Green.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulGreen, ObjX - CInt(IconSeoulGreen.Width / 2), ObjY - CInt(IconSeoulGreen.Height / 2), IconSeoulGreen.Width, IconSeoulGreen.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblGreen, ObjX - CInt(IconVertDblGreen.Width / 2), ObjY - CInt(IconVertDblGreen.Height / 2), IconVertDblGreen.Width, IconVertDblGreen.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonGreen, ObjX - CInt(IconSunchonGreen.Width / 2), ObjY - CInt(IconSunchonGreen.Height / 2), IconSunchonGreen.Width, IconSunchonGreen.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonGreen, ObjX - CInt(IconPanghyonGreen.Width / 2), ObjY - CInt(IconPanghyonGreen.Height / 2), IconPanghyonGreen.Width, IconPanghyonGreen.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanGreen, ObjX - CInt(IconKunsanGreen.Width / 2), ObjY - CInt(IconKunsanGreen.Height / 2), IconKunsanGreen.Width, IconKunsanGreen.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoGreen, ObjX - CInt(IconKimpoGreen.Width / 2), ObjY - CInt(IconKimpoGreen.Height / 2), IconKimpoGreen.Width, IconKimpoGreen.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonGreen, ObjX - CInt(IconOnchonGreen.Width / 2), ObjY - CInt(IconOnchonGreen.Height / 2), IconOnchonGreen.Width, IconOnchonGreen.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanGreen, ObjX - CInt(IconToksanGreen.Width / 2), ObjY - CInt(IconToksanGreen.Height / 2), IconToksanGreen.Width, IconToksanGreen.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanGreen) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanGreen, ObjX - CInt(IconWonsanGreen.Width / 2), ObjY - CInt(IconWonsanGreen.Height / 2), IconWonsanGreen.Width, IconWonsanGreen.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                ' The final Else of each block produces the same pixels as an absent image at any
                ' recognised index other than 10114. On the map, an unrecognised index and an
                ' unloaded image therefore look identical.
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 2 Then
            ' Team colour 2 uses the Blue icon set with the same index layout and fallback.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Traced small-theater case: a TheaterSizeX of 800 with blnLargeThr True makes
                    ' stndDrawSize 2048. A 1024-pixel map then gets ScaleFactor 0.5, and an
                    ' objective at x 600 is drawn around ObjX 300, even though TheaterSizeX is
                    ' only 800.
                    g.DrawImage(IconAstripHorzBlue, ObjX - CInt(IconAstripHorzBlue.Width / 2), ObjY - CInt(IconAstripHorzBlue.Height / 2), IconAstripHorzBlue.Width, IconAstripHorzBlue.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' The same TheaterSizeX of 800 with blnLargeThr False makes stndDrawSize 1024.
                    ' On a 1024-pixel map ScaleFactor is then 1.0, and x 600 stays at ObjX 600.
                    ' For widths below 1024, the flag alone halves every drawn position.
                    g.DrawImage(IconAstripVertBlue, ObjX - CInt(IconAstripVertBlue.Width / 2), ObjY - CInt(IconAstripVertBlue.Height / 2), IconAstripVertBlue.Width, IconAstripVertBlue.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Blue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' A TheaterSizeX of exactly 1024 or more is used as it stands, and blnLargeThr
                    ' has no effect. For example, 1500 on a 1024-pixel map gives a ScaleFactor of
                    ' about 0.683, so x 750 lands near ObjX 512.
                    g.DrawImage(IconAstrip135Blue, ObjX - CInt(IconAstrip135Blue.Width / 2), ObjY - CInt(IconAstrip135Blue.Height / 2), IconAstrip135Blue.Width, IconAstrip135Blue.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Blue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Vertical flip in the half-scale setting: on a 1024-high map at scale 0.5, y
                    ' 600 becomes ObjY 1024 - 300 = 724. A larger y moves the icon further up the
                    ' bitmap.
                    g.DrawImage(IconAstrip45Blue, ObjX - CInt(IconAstrip45Blue.Width / 2), ObjY - CInt(IconAstrip45Blue.Height / 2), IconAstrip45Blue.Width, IconAstrip45Blue.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngHorzBlue, ObjX - CInt(IconLngHorzBlue.Width / 2), ObjY - CInt(IconLngHorzBlue.Height / 2), IconLngHorzBlue.Width, IconLngHorzBlue.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertBlue, ObjX - CInt(IconLngVertBlue.Width / 2), ObjY - CInt(IconLngVertBlue.Height / 2), IconLngVertBlue.Width, IconLngVertBlue.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Blue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Blue, ObjX - CInt(IconLng45Blue.Width / 2), ObjY - CInt(IconLng45Blue.Height / 2), IconLng45Blue.Width, IconLng45Blue.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Blue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Blue, ObjX - CInt(IconLng135Blue.Width / 2), ObjY - CInt(IconLng135Blue.Height / 2), IconLng135Blue.Width, IconLng135Blue.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulBlue, ObjX - CInt(IconSeoulBlue.Width / 2), ObjY - CInt(IconSeoulBlue.Height / 2), IconSeoulBlue.Width, IconSeoulBlue.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblBlue, ObjX - CInt(IconVertDblBlue.Width / 2), ObjY - CInt(IconVertDblBlue.Height / 2), IconVertDblBlue.Width, IconVertDblBlue.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonBlue, ObjX - CInt(IconSunchonBlue.Width / 2), ObjY - CInt(IconSunchonBlue.Height / 2), IconSunchonBlue.Width, IconSunchonBlue.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonBlue, ObjX - CInt(IconPanghyonBlue.Width / 2), ObjY - CInt(IconPanghyonBlue.Height / 2), IconPanghyonBlue.Width, IconPanghyonBlue.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanBlue, ObjX - CInt(IconKunsanBlue.Width / 2), ObjY - CInt(IconKunsanBlue.Height / 2), IconKunsanBlue.Width, IconKunsanBlue.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoBlue, ObjX - CInt(IconKimpoBlue.Width / 2), ObjY - CInt(IconKimpoBlue.Height / 2), IconKimpoBlue.Width, IconKimpoBlue.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonBlue, ObjX - CInt(IconOnchonBlue.Width / 2), ObjY - CInt(IconOnchonBlue.Height / 2), IconOnchonBlue.Width, IconOnchonBlue.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanBlue, ObjX - CInt(IconToksanBlue.Width / 2), ObjY - CInt(IconToksanBlue.Height / 2), IconToksanBlue.Width, IconToksanBlue.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanBlue) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanBlue, ObjX - CInt(IconWonsanBlue.Width / 2), ObjY - CInt(IconWonsanBlue.Height / 2), IconWonsanBlue.Width, IconWonsanBlue.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 3 Then
            ' Team colour 3 uses the Brown icon set with the same index layout and fallback.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Vertical flip at scale 2.0: on a 2048-high map, y 300 gives ObjY 2048 - 600
                    ' = 1448. A 10-high image then spans rows 1443 to 1452 around that row.
                    g.DrawImage(IconAstripHorzBrown, ObjX - CInt(IconAstripHorzBrown.Width / 2), ObjY - CInt(IconAstripHorzBrown.Height / 2), IconAstripHorzBrown.Width, IconAstripHorzBrown.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertBrown) = True Then
                    ' For the same base, the marker covers rows 1445 to 1447, just above ObjY
                    ' 1448, and columns ObjX to ObjX + 2. Switching between image and marker
                    ' therefore shifts the drawn shape up and to the right relative to the point.
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstripVertBrown, ObjX - CInt(IconAstripVertBrown.Width / 2), ObjY - CInt(IconAstripVertBrown.Height / 2), IconAstripVertBrown.Width, IconAstripVertBrown.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Brown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip135Brown, ObjX - CInt(IconAstrip135Brown.Width / 2), ObjY - CInt(IconAstrip135Brown.Height / 2), IconAstrip135Brown.Width, IconAstrip135Brown.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Brown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip45Brown, ObjX - CInt(IconAstrip45Brown.Width / 2), ObjY - CInt(IconAstrip45Brown.Height / 2), IconAstrip45Brown.Width, IconAstrip45Brown.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngHorzBrown, ObjX - CInt(IconLngHorzBrown.Width / 2), ObjY - CInt(IconLngHorzBrown.Height / 2), IconLngHorzBrown.Width, IconLngHorzBrown.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertBrown, ObjX - CInt(IconLngVertBrown.Width / 2), ObjY - CInt(IconLngVertBrown.Height / 2), IconLngVertBrown.Width, IconLngVertBrown.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Brown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Brown, ObjX - CInt(IconLng45Brown.Width / 2), ObjY - CInt(IconLng45Brown.Height / 2), IconLng45Brown.Width, IconLng45Brown.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Brown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Brown, ObjX - CInt(IconLng135Brown.Width / 2), ObjY - CInt(IconLng135Brown.Height / 2), IconLng135Brown.Width, IconLng135Brown.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulBrown, ObjX - CInt(IconSeoulBrown.Width / 2), ObjY - CInt(IconSeoulBrown.Height / 2), IconSeoulBrown.Width, IconSeoulBrown.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblBrown, ObjX - CInt(IconVertDblBrown.Width / 2), ObjY - CInt(IconVertDblBrown.Height / 2), IconVertDblBrown.Width, IconVertDblBrown.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonBrown, ObjX - CInt(IconSunchonBrown.Width / 2), ObjY - CInt(IconSunchonBrown.Height / 2), IconSunchonBrown.Width, IconSunchonBrown.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonBrown, ObjX - CInt(IconPanghyonBrown.Width / 2), ObjY - CInt(IconPanghyonBrown.Height / 2), IconPanghyonBrown.Width, IconPanghyonBrown.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanBrown, ObjX - CInt(IconKunsanBrown.Width / 2), ObjY - CInt(IconKunsanBrown.Height / 2), IconKunsanBrown.Width, IconKunsanBrown.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoBrown, ObjX - CInt(IconKimpoBrown.Width / 2), ObjY - CInt(IconKimpoBrown.Height / 2), IconKimpoBrown.Width, IconKimpoBrown.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonBrown, ObjX - CInt(IconOnchonBrown.Width / 2), ObjY - CInt(IconOnchonBrown.Height / 2), IconOnchonBrown.Width, IconOnchonBrown.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanBrown, ObjX - CInt(IconToksanBrown.Width / 2), ObjY - CInt(IconToksanBrown.Height / 2), IconToksanBrown.Width, IconToksanBrown.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanBrown) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanBrown, ObjX - CInt(IconWonsanBrown.Width / 2), ObjY - CInt(IconWonsanBrown.Height / 2), IconWonsanBrown.Width, IconWonsanBrown.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 4 Then
            ' Team colour 4 uses the Orange icon set with the same index layout and fallback.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' If a scaled y exceeds the map height, ObjY goes negative. On a 1024-high map
                    ' at scale 1.0, y 1100 gives ObjY -76, a 10-high image spans rows -81 to -72,
                    ' and nothing reaches the bitmap. No error is raised.
                    g.DrawImage(IconAstripHorzOrange, ObjX - CInt(IconAstripHorzOrange.Width / 2), ObjY - CInt(IconAstripHorzOrange.Height / 2), IconAstripHorzOrange.Width, IconAstripHorzOrange.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertOrange) = True Then
                    ' In that case the marker spans rows -79 to -77 and is likewise clipped away
                    ' entirely. Neither path checks whether the point lies on Map.
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstripVertOrange, ObjX - CInt(IconAstripVertOrange.Width / 2), ObjY - CInt(IconAstripVertOrange.Height / 2), IconAstripVertOrange.Width, IconAstripVertOrange.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Orange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip135Orange, ObjX - CInt(IconAstrip135Orange.Width / 2), ObjY - CInt(IconAstrip135Orange.Height / 2), IconAstrip135Orange.Width, IconAstrip135Orange.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Orange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip45Orange, ObjX - CInt(IconAstrip45Orange.Width / 2), ObjY - CInt(IconAstrip45Orange.Height / 2), IconAstrip45Orange.Width, IconAstrip45Orange.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Between blocks only the variable names change. The offsets, the fallback
                    ' coordinates and the 10114 dot brush stay the same, so a change to placement
                    ' or marker shape must be made in all eight blocks and in the outer Else.
                    g.DrawImage(IconLngHorzOrange, ObjX - CInt(IconLngHorzOrange.Width / 2), ObjY - CInt(IconLngHorzOrange.Height / 2), IconLngHorzOrange.Width, IconLngHorzOrange.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertOrange, ObjX - CInt(IconLngVertOrange.Width / 2), ObjY - CInt(IconLngVertOrange.Height / 2), IconLngVertOrange.Width, IconLngVertOrange.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Orange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Orange, ObjX - CInt(IconLng45Orange.Width / 2), ObjY - CInt(IconLng45Orange.Height / 2), IconLng45Orange.Width, IconLng45Orange.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Orange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Orange, ObjX - CInt(IconLng135Orange.Width / 2), ObjY - CInt(IconLng135Orange.Height / 2), IconLng135Orange.Width, IconLng135Orange.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulOrange, ObjX - CInt(IconSeoulOrange.Width / 2), ObjY - CInt(IconSeoulOrange.Height / 2), IconSeoulOrange.Width, IconSeoulOrange.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblOrange, ObjX - CInt(IconVertDblOrange.Width / 2), ObjY - CInt(IconVertDblOrange.Height / 2), IconVertDblOrange.Width, IconVertDblOrange.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonOrange, ObjX - CInt(IconSunchonOrange.Width / 2), ObjY - CInt(IconSunchonOrange.Height / 2), IconSunchonOrange.Width, IconSunchonOrange.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonOrange, ObjX - CInt(IconPanghyonOrange.Width / 2), ObjY - CInt(IconPanghyonOrange.Height / 2), IconPanghyonOrange.Width, IconPanghyonOrange.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanOrange, ObjX - CInt(IconKunsanOrange.Width / 2), ObjY - CInt(IconKunsanOrange.Height / 2), IconKunsanOrange.Width, IconKunsanOrange.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoOrange, ObjX - CInt(IconKimpoOrange.Width / 2), ObjY - CInt(IconKimpoOrange.Height / 2), IconKimpoOrange.Width, IconKimpoOrange.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonOrange, ObjX - CInt(IconOnchonOrange.Width / 2), ObjY - CInt(IconOnchonOrange.Height / 2), IconOnchonOrange.Width, IconOnchonOrange.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanOrange, ObjX - CInt(IconToksanOrange.Width / 2), ObjY - CInt(IconToksanOrange.Height / 2), IconToksanOrange.Width, IconToksanOrange.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanOrange) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanOrange, ObjX - CInt(IconWonsanOrange.Width / 2), ObjY - CInt(IconWonsanOrange.Height / 2), IconWonsanOrange.Width, IconWonsanOrange.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 5 Then
            ' Team colour 5 uses the Yellow icon set with the same index layout and fallback.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' ScaleFactor comes from the width only. On a map 1024 wide and 512 high with
                    ' a 1024 theater, y 600 gives ObjY 512 - 600 = -88 and the base draws nowhere,
                    ' while y 100 gives ObjY 412.
                    g.DrawImage(IconAstripHorzYellow, ObjX - CInt(IconAstripHorzYellow.Width / 2), ObjY - CInt(IconAstripHorzYellow.Height / 2), IconAstripHorzYellow.Width, IconAstripHorzYellow.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Large icons reach well beyond the point. A 31 by 31 image gets offset
                    ' CInt(15.5) = 16 and spans ObjX - 16 to ObjX + 14, so it can cover bases
                    ' drawn earlier up to 16 pixels away.
                    g.DrawImage(IconAstripVertYellow, ObjX - CInt(IconAstripVertYellow.Width / 2), ObjY - CInt(IconAstripVertYellow.Height / 2), IconAstripVertYellow.Width, IconAstripVertYellow.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Yellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip135Yellow, ObjX - CInt(IconAstrip135Yellow.Width / 2), ObjY - CInt(IconAstrip135Yellow.Height / 2), IconAstrip135Yellow.Width, IconAstrip135Yellow.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Yellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip45Yellow, ObjX - CInt(IconAstrip45Yellow.Width / 2), ObjY - CInt(IconAstrip45Yellow.Height / 2), IconAstrip45Yellow.Width, IconAstrip45Yellow.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Whether an icon or a marker appears can differ by owner for the same base.
                    ' If IconLngHorzYellow is loaded but IconLngHorzRed is not, a base with index
                    ' 10004 shows an image while its owner's teamColor is 5 and a marker once the
                    ' owner's teamColor is 6.
                    g.DrawImage(IconLngHorzYellow, ObjX - CInt(IconLngHorzYellow.Width / 2), ObjY - CInt(IconLngHorzYellow.Height / 2), IconLngHorzYellow.Width, IconLngHorzYellow.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertYellow, ObjX - CInt(IconLngVertYellow.Width / 2), ObjY - CInt(IconLngVertYellow.Height / 2), IconLngVertYellow.Width, IconLngVertYellow.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Yellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Yellow, ObjX - CInt(IconLng45Yellow.Width / 2), ObjY - CInt(IconLng45Yellow.Height / 2), IconLng45Yellow.Width, IconLng45Yellow.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Yellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Yellow, ObjX - CInt(IconLng135Yellow.Width / 2), ObjY - CInt(IconLng135Yellow.Height / 2), IconLng135Yellow.Width, IconLng135Yellow.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulYellow, ObjX - CInt(IconSeoulYellow.Width / 2), ObjY - CInt(IconSeoulYellow.Height / 2), IconSeoulYellow.Width, IconSeoulYellow.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblYellow, ObjX - CInt(IconVertDblYellow.Width / 2), ObjY - CInt(IconVertDblYellow.Height / 2), IconVertDblYellow.Width, IconVertDblYellow.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonYellow, ObjX - CInt(IconSunchonYellow.Width / 2), ObjY - CInt(IconSunchonYellow.Height / 2), IconSunchonYellow.Width, IconSunchonYellow.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonYellow, ObjX - CInt(IconPanghyonYellow.Width / 2), ObjY - CInt(IconPanghyonYellow.Height / 2), IconPanghyonYellow.Width, IconPanghyonYellow.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanYellow, ObjX - CInt(IconKunsanYellow.Width / 2), ObjY - CInt(IconKunsanYellow.Height / 2), IconKunsanYellow.Width, IconKunsanYellow.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoYellow, ObjX - CInt(IconKimpoYellow.Width / 2), ObjY - CInt(IconKimpoYellow.Height / 2), IconKimpoYellow.Width, IconKimpoYellow.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonYellow, ObjX - CInt(IconOnchonYellow.Width / 2), ObjY - CInt(IconOnchonYellow.Height / 2), IconOnchonYellow.Width, IconOnchonYellow.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanYellow, ObjX - CInt(IconToksanYellow.Width / 2), ObjY - CInt(IconToksanYellow.Height / 2), IconToksanYellow.Width, IconToksanYellow.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanYellow) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanYellow, ObjX - CInt(IconWonsanYellow.Width / 2), ObjY - CInt(IconWonsanYellow.Height / 2), IconWonsanYellow.Width, IconWonsanYellow.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 6 Then
            ' Team colour 6 uses the Red icon set with the same index layout and fallback.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstripHorzRed, ObjX - CInt(IconAstripHorzRed.Width / 2), ObjY - CInt(IconAstripHorzRed.Height / 2), IconAstripHorzRed.Width, IconAstripHorzRed.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Traced fractional scale: a 1500-wide map over a 1024 theater gives
                    ' 1.46484375. Then x 512 lands exactly at ObjX 750, while x 100 gives 146.48
                    ' and is rounded to 146.
                    g.DrawImage(IconAstripVertRed, ObjX - CInt(IconAstripVertRed.Width / 2), ObjY - CInt(IconAstripVertRed.Height / 2), IconAstripVertRed.Width, IconAstripVertRed.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Red) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip135Red, ObjX - CInt(IconAstrip135Red.Width / 2), ObjY - CInt(IconAstrip135Red.Height / 2), IconAstrip135Red.Width, IconAstrip135Red.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Red) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip45Red, ObjX - CInt(IconAstrip45Red.Width / 2), ObjY - CInt(IconAstrip45Red.Height / 2), IconAstrip45Red.Width, IconAstrip45Red.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' GetObjCurrentOwner is called on every draw, and nothing is cached here. A
                    ' base whose owner changes from a team with teamColor 6 to one with teamColor
                    ' 2 switches from the Red set to the Blue set at its next draw.
                    g.DrawImage(IconLngHorzRed, ObjX - CInt(IconLngHorzRed.Width / 2), ObjY - CInt(IconLngHorzRed.Height / 2), IconLngHorzRed.Width, IconLngHorzRed.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertRed, ObjX - CInt(IconLngVertRed.Width / 2), ObjY - CInt(IconLngVertRed.Height / 2), IconLngVertRed.Width, IconLngVertRed.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Red) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Red, ObjX - CInt(IconLng45Red.Width / 2), ObjY - CInt(IconLng45Red.Height / 2), IconLng45Red.Width, IconLng45Red.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Red) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Red, ObjX - CInt(IconLng135Red.Width / 2), ObjY - CInt(IconLng135Red.Height / 2), IconLng135Red.Width, IconLng135Red.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulRed, ObjX - CInt(IconSeoulRed.Width / 2), ObjY - CInt(IconSeoulRed.Height / 2), IconSeoulRed.Width, IconSeoulRed.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblRed, ObjX - CInt(IconVertDblRed.Width / 2), ObjY - CInt(IconVertDblRed.Height / 2), IconVertDblRed.Width, IconVertDblRed.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonRed, ObjX - CInt(IconSunchonRed.Width / 2), ObjY - CInt(IconSunchonRed.Height / 2), IconSunchonRed.Width, IconSunchonRed.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonRed, ObjX - CInt(IconPanghyonRed.Width / 2), ObjY - CInt(IconPanghyonRed.Height / 2), IconPanghyonRed.Width, IconPanghyonRed.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanRed, ObjX - CInt(IconKunsanRed.Width / 2), ObjY - CInt(IconKunsanRed.Height / 2), IconKunsanRed.Width, IconKunsanRed.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoRed, ObjX - CInt(IconKimpoRed.Width / 2), ObjY - CInt(IconKimpoRed.Height / 2), IconKimpoRed.Width, IconKimpoRed.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonRed, ObjX - CInt(IconOnchonRed.Width / 2), ObjY - CInt(IconOnchonRed.Height / 2), IconOnchonRed.Width, IconOnchonRed.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanRed, ObjX - CInt(IconToksanRed.Width / 2), ObjY - CInt(IconToksanRed.Height / 2), IconToksanRed.Width, IconToksanRed.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanRed) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanRed, ObjX - CInt(IconWonsanRed.Width / 2), ObjY - CInt(IconWonsanRed.Height / 2), IconWonsanRed.Width, IconWonsanRed.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        ElseIf teamColor = 7 Then
            ' Team colour 7 uses the Gray icon set with the same index layout and fallback.
            If objImgIdx = 10000 Then
                If IsNothing(IconAstripHorzGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    ' Every call reads the same shared Image fields, and a GDI+ Image cannot be
                    ' used from two threads at once. Calls to this method must therefore not
                    ' overlap across threads.
                    g.DrawImage(IconAstripHorzGray, ObjX - CInt(IconAstripHorzGray.Width / 2), ObjY - CInt(IconAstripHorzGray.Height / 2), IconAstripHorzGray.Width, IconAstripHorzGray.Height)
                End If
            ElseIf objImgIdx = 10001 Then
                If IsNothing(IconAstripVertGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstripVertGray, ObjX - CInt(IconAstripVertGray.Width / 2), ObjY - CInt(IconAstripVertGray.Height / 2), IconAstripVertGray.Width, IconAstripVertGray.Height)
                End If
            ElseIf objImgIdx = 10002 Then
                If IsNothing(IconAstrip135Gray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip135Gray, ObjX - CInt(IconAstrip135Gray.Width / 2), ObjY - CInt(IconAstrip135Gray.Height / 2), IconAstrip135Gray.Width, IconAstrip135Gray.Height)
                End If
            ElseIf objImgIdx = 10003 Then
                If IsNothing(IconAstrip45Gray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconAstrip45Gray, ObjX - CInt(IconAstrip45Gray.Width / 2), ObjY - CInt(IconAstrip45Gray.Height / 2), IconAstrip45Gray.Width, IconAstrip45Gray.Height)
                End If
            ElseIf objImgIdx = 10004 Then
                If IsNothing(IconLngHorzGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngHorzGray, ObjX - CInt(IconLngHorzGray.Width / 2), ObjY - CInt(IconLngHorzGray.Height / 2), IconLngHorzGray.Width, IconLngHorzGray.Height)
                End If
            ElseIf objImgIdx = 10005 Then
                If IsNothing(IconLngVertGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLngVertGray, ObjX - CInt(IconLngVertGray.Width / 2), ObjY - CInt(IconLngVertGray.Height / 2), IconLngVertGray.Width, IconLngVertGray.Height)
                End If
            ElseIf objImgIdx = 10006 Then
                If IsNothing(IconLng45Gray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng45Gray, ObjX - CInt(IconLng45Gray.Width / 2), ObjY - CInt(IconLng45Gray.Height / 2), IconLng45Gray.Width, IconLng45Gray.Height)
                End If
            ElseIf objImgIdx = 10007 Then
                If IsNothing(IconLng135Gray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconLng135Gray, ObjX - CInt(IconLng135Gray.Width / 2), ObjY - CInt(IconLng135Gray.Height / 2), IconLng135Gray.Width, IconLng135Gray.Height)
                End If
            ElseIf objImgIdx = 10108 Then
                If IsNothing(IconSeoulGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSeoulGray, ObjX - CInt(IconSeoulGray.Width / 2), ObjY - CInt(IconSeoulGray.Height / 2), IconSeoulGray.Width, IconSeoulGray.Height)
                End If
            ElseIf objImgIdx = 10109 Then
                If IsNothing(IconVertDblGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconVertDblGray, ObjX - CInt(IconVertDblGray.Width / 2), ObjY - CInt(IconVertDblGray.Height / 2), IconVertDblGray.Width, IconVertDblGray.Height)
                End If
            ElseIf objImgIdx = 10110 Then
                If IsNothing(IconSunchonGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconSunchonGray, ObjX - CInt(IconSunchonGray.Width / 2), ObjY - CInt(IconSunchonGray.Height / 2), IconSunchonGray.Width, IconSunchonGray.Height)
                End If
            ElseIf objImgIdx = 10111 Then
                If IsNothing(IconPanghyonGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconPanghyonGray, ObjX - CInt(IconPanghyonGray.Width / 2), ObjY - CInt(IconPanghyonGray.Height / 2), IconPanghyonGray.Width, IconPanghyonGray.Height)
                End If
            ElseIf objImgIdx = 10112 Then
                If IsNothing(IconKunsanGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKunsanGray, ObjX - CInt(IconKunsanGray.Width / 2), ObjY - CInt(IconKunsanGray.Height / 2), IconKunsanGray.Width, IconKunsanGray.Height)
                End If
            ElseIf objImgIdx = 10113 Then
                If IsNothing(IconKimpoGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconKimpoGray, ObjX - CInt(IconKimpoGray.Width / 2), ObjY - CInt(IconKimpoGray.Height / 2), IconKimpoGray.Width, IconKimpoGray.Height)
                End If
            ElseIf objImgIdx = 10114 Then
                If IsNothing(IconOnchonGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    ' The 10114 fallback dot uses BrushTeam1 here as well.
                    g.FillRectangle(BrushTeam1, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconOnchonGray, ObjX - CInt(IconOnchonGray.Width / 2), ObjY - CInt(IconOnchonGray.Height / 2), IconOnchonGray.Width, IconOnchonGray.Height)
                End If
            ElseIf objImgIdx = 10115 Then
                If IsNothing(IconToksanGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconToksanGray, ObjX - CInt(IconToksanGray.Width / 2), ObjY - CInt(IconToksanGray.Height / 2), IconToksanGray.Width, IconToksanGray.Height)
                End If
            ElseIf objImgIdx = 10116 Then
                If IsNothing(IconWonsanGray) = True Then
                    g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                    g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
                Else
                    g.DrawImage(IconWonsanGray, ObjX - CInt(IconWonsanGray.Width / 2), ObjY - CInt(IconWonsanGray.Height / 2), IconWonsanGray.Width, IconWonsanGray.Height)
                End If
            Else
                g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
                ' Once the icon or marker is drawn, control continues to the font and label steps
                ' whichever block ran, so every colour block shares the same naming step.
                g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
            End If
        Else
            ' Team colours outside 0 to 7, including negative values, never get an icon. Only the
            ' marker is drawn, whatever the icon index.
            g.FillRectangle(BrushApt2, ObjX, ObjY - 3, 3, 3)
            ' objImgIdx was still computed before reaching this path. The lookups through
            ' classTableEntries and ObjectDataEntries must therefore succeed even for a base whose
            ' colour skips every icon test.
            g.FillRectangle(BrushTeam0, ObjX + 1, ObjY - 2, 1, 1)
        End If


        'display name of selected object below selected object.
        'increase font size with increase zoom
        If MapZoom < 2 Then
            ' The thresholds give 14 below zoom 2, 12 from 2 up to just under 3, and 10 from 3
            ' upward, so the text shrinks as MapZoom grows. FontSize is set on every call, even
            ' when Names is False.
            FontSize = 14
        ElseIf MapZoom < 3 Then
            ' FontSize is not declared in this method. The value written here outlives the call,
            ' so any other code that reads FontSize sees the size chosen at the last draw.
            FontSize = 12
        Else
            ' This Font constructor takes FontSize in points, so the label's pixel height depends
            ' on Map's resolution. At 96 dpi, 14 points is about 18.7 pixels and 10 points about
            ' 13.3.
            FontSize = 10
        End If
        ' "GenericSansSerif" is passed as a family-name string, not as
        ' FontFamily.GenericSansSerif. GDI+ substitutes its default family when no installed font
        ' has that name.
        Dim objFont = New Font("GenericSansSerif", FontSize, FontStyle.Regular)

        ' The label is drawn after the icon or marker, so where the two overlap, the text lies on
        ' top.
        If Names = True Then
            ' The name is drawn from a single point with no layout rectangle, so it is not
            ' wrapped. A long name runs past the right edge of Map and is clipped there.
            Dim ObjNameDraw As String
            ' The label text is looked up by the objective's id, matching the owner lookup above,
            ' not by objNr.
            ObjNameDraw = GetObjTName(ObjectiveTable(objNr).id)
            StartY = 10
            ' The text's top-left corner is placed at the base's point, so the label runs right
            ' and down from it. The square marker sits above that point, so the two do not
            ' overlap. A centred icon covers part of the label's first line.
            g.DrawString(ObjNameDraw, objFont, Brushes.White, ObjX, ObjY)
        End If


        ' The caller's own Map is returned after drawing. Successive calls on the same bitmap
        ' layer their output on top of earlier bases.
        objFont.Dispose()
        ' Disposing g releases the GDI+ drawing context but not Map, which stays valid for the
        ' caller. Both disposals come after all drawing; moving either of them above the
        ' DrawString call would make that call fail.
        g.Dispose()
        ' The returned reference is the one the caller passed in. Writing the result back to the
        ' caller's variable and ignoring it leave the caller holding the same drawn bitmap.
        Return Map
    End Function


End Class
