Imports System.Math
Imports System.IO
Imports BMSUtils
Imports LzssManaged

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the brown map symbol fields from brndark.idx, clearing the 248, 0, 248 background of
    ''' each image. It returns without changing anything when blnLoaded is False or artdir is
    ''' Nothing. When no bundle file is found, it returns after painting only FlagBlank. A symbol
    ''' whose ID is absent from the bundle keeps its previous value, so calling this again never
    ''' resets symbols that are missing from the bundle.
    ''' </summary>
    Private Sub LoadIconBrown()
        ' Before the form reports itself as loaded, this method does nothing at all, including the
        ' FlagBlank fill.
        If Not blnLoaded Then Exit Sub
        ' Without an art folder, nothing is loaded and FlagBlank is left unpainted. This differs
        ' from the missing-file case below, where FlagBlank has already been filled.
        If IsNothing(artdir) Then Exit Sub
        ' FlagBlank has to be assigned before this runs. It is painted white even when neither
        ' bundle file exists further down. The fill covers 53 by 31 pixels from the top-left
        ' corner, so if FlagBlank is larger, it keeps its old pixels outside that area.
        Using gFlagBlank As Graphics = Graphics.FromImage(FlagBlank), whiteBrush As New SolidBrush(Color.White)
            ' Graphics.FromImage draws straight into FlagBlank's own pixel data, so the white
            ' stays after the Using block disposes the Graphics and the brush. Both are disposed
            ' even when FillRectangle throws, and such an exception still reaches the caller.
            gFlagBlank.FillRectangle(whiteBrush, New Rectangle(0, 0, 53, 31))
        End Using

        ' imgx is declared once, outside the loop, and shared by all 53 symbol blocks. After the
        ' loop it still refers to the last bitmap any block fetched, or stays Nothing when no
        ' entry passed a type check.
        Dim imgx As Bitmap = Nothing
        ' dir copies the reference held in artdir. Strings are immutable, so the += below builds a
        ' new string and artdir itself is never changed. An empty artdir gives a length of 0,
        ' which Mid rejects as a start position with an ArgumentException before any file is
        ' checked.
        Dim dir As String = artdir
        ' Mid with a start of dir.Length returns the last character. Adding a trailing backslash
        ' lets the relative path be appended directly: "C:\art" becomes
        ' "C:\art\resource\brndark.idx", and a value that already ends in a backslash is left
        ' unchanged.
        If Not Mid(dir, dir.Length, 1) = "\" Then
            ' Only a backslash is checked for, so a folder written as "C:/art/" still gets one
            ' appended and the path becomes "C:/art/\resource\brndark.idx".
            dir += "\"
        End If
        ' The art folder is tried first, so a bundle found there takes precedence over the copy
        ' under the simulator folder.
        Dim path As String = dir + "resource\brndark.idx"
        ' File.Exists returns False instead of throwing when the file is missing, when the path
        ' names a directory and when the process cannot read the location, so each of these cases
        ' moves on to the simulator-folder copy.
        If Not File.Exists(path) Then
            ' This is the fallback under the simulator folder. strFalconDir is joined with a
            ' leading backslash, so it is expected to have no trailing one.
            path = strFalconDir + "\data\art\resource\brndark.idx"
            ' When neither bundle file exists, every symbol field keeps its previous value; only
            ' FlagBlank has been repainted.
            If Not File.Exists(path) Then Exit Sub
        End If
        ' The reader is local to this call, so each call reopens and rereads the bundle rather
        ' than reusing an earlier load, and it is created only once an existing path has been
        ' chosen. When the loaded bundle reports NumResources as 0, the loop below runs for no
        ' index and every brown field keeps its value; with 3 it runs for I = 0, 1 and 2.
        Dim rb As New BMSUtils.BMSUtils.Resources.F4ResourceBundleReader()
        ' Any exception from Load is not caught here and reaches the caller, unlike the per-symbol
        ' failures below, which are caught and leave only that symbol empty.
        rb.Load(path)

        ' Each resource index is compared against every symbol name. The If blocks are independent
        ' rather than ElseIf, but one ID can equal only one literal, so at most one block runs per
        ' index. If the bundle holds the same ID twice, the entry with the higher index is
        ' processed last and wins.
        For I As Integer = 0 To rb.NumResources - 1
            ' Each block below follows the same steps: match the ID, check that the type is
            ' IDX_GDI, fetch the bitmap, key out the background and store it. Only the resource ID
            ' and the target field differ from one block to the next.
            If rb.GetResourceID(I) = "ICON_ASTRIP_VERT_DOUBLE" Then
                Dim intIndex As Integer = I
                ' The type lookup, image fetch and transparency step are all inside the Try. A
                ' failure in any of them stores Nothing for this one symbol instead of stopping
                ' the load, and the remaining symbols still load. Because of this, any icon field
                ' can be Nothing after this method, and code that draws it has to allow for that.
                Try
                    ' GetResourceType is inside the Try, so an exception here also clears
                    ' IconVertDblBrown, even though no type was ever compared.
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    ' A resource with this ID whose type is not IDX_GDI is skipped without
                    ' touching the field. The field then keeps whatever it held before this call,
                    ' and only an exception clears it.
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        ' imgx is reassigned in every block and only carries the bitmap until it
                        ' is stored, so the field is the only thing that keeps the processed image
                        ' after the loop.
                        imgx = rb.GetImageResource(intIndex)
                        ' The key colour is alpha 0, red 248, green 0, blue 248. Only pixels of
                        ' exactly this colour become transparent, so a background of 255, 0, 255
                        ' stays opaque. Every block below repeats this value, so a change here has
                        ' to be made in each copy, or some symbols will clear a different
                        ' background than others.
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        ' If GetImageResource returned Nothing, calling MakeTransparent on it
                        ' raises a NullReferenceException, which the Catch turns into a Nothing
                        ' field rather than an error for the caller.
                        imgx.MakeTransparent(oTransColor)
                        ' The store comes after keying, so a failure inside MakeTransparent never
                        ' leaves the unkeyed bitmap in IconVertDblBrown; the Catch sets the field
                        ' to Nothing instead.
                        IconVertDblBrown = imgx
                    End If
                Catch myerror As Exception
                    ' Clearing here also discards an icon stored by an earlier call or by an
                    ' earlier entry with the same ID. One bad entry therefore leaves the symbol
                    ' empty even if a good copy was loaded before.
                    IconVertDblBrown = Nothing
                End Try
            End If

            ' GetResourceID(I) is evaluated again by every one of the 53 If tests, so each index
            ' costs 53 ID lookups whether or not an earlier block already matched; a bundle of 200
            ' entries makes 10,600 calls. The lookup sits outside every Try, so an exception from
            ' it ends the whole method, leaving symbols from lower indices already replaced and
            ' those from later indices untouched.
            If rb.GetResourceID(I) = "ICON_ASTRIP_SUNCHON" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Worked example: if index 7 is ICON_ASTRIP_SUNCHON of type IDX_GDI, this
                        ' block fetches entry 7, clears its 248, 0, 248 pixels and stores it here,
                        ' while the other 52 blocks compare their literals against index 7, fail
                        ' and do nothing.
                        IconSunchonBrown = imgx
                    End If
                Catch myerror As Exception
                    ' Only IconSunchonBrown is cleared here; fields stored by other blocks earlier
                    ' in the loop keep their new bitmaps, and the loop goes on to the next block
                    ' and index.
                    IconSunchonBrown = Nothing
                End Try
            End If

            ' With Option Compare Binary the = comparison is case-sensitive, so an entry named
            ' icon_astrip_panghyon would not fill IconPanghyonBrown.
            If rb.GetResourceID(I) = "ICON_ASTRIP_PANGHYON" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    ' For an entry of another type neither imgx nor the field is touched, so imgx
                    ' still refers to whatever bitmap the last successful fetch in any block
                    ' returned.
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconPanghyonBrown = imgx
                    End If
                Catch myerror As Exception
                    IconPanghyonBrown = Nothing
                End Try
            End If

            ' Worked example: ICON_ASTRIP_ONCHON appears at index 3 as IDX_GDI and again at index
            ' 12 as another type. Index 3 stores its keyed bitmap; index 12 fails the type test
            ' and is skipped, so the image from index 3 remains in IconOnchonBrown.
            If rb.GetResourceID(I) = "ICON_ASTRIP_ONCHON" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconOnchonBrown = imgx
                    End If
                Catch myerror As Exception
                    IconOnchonBrown = Nothing
                End Try
            End If

            ' A new symbol is added by copying one of these blocks and changing three things
            ' together: the ID literal, the field in the assignment and the field in the Catch.
            ' Leaving an old name in the Catch would clear a different symbol whenever the new
            ' entry fails.
            If rb.GetResourceID(I) = "ICON_ASTRIP_TOKSAN" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Between the MakeTransparent call and this store nothing else runs, so
                        ' when keying succeeds the field receives the keyed bitmap fetched for
                        ' this same index.
                        IconToksanBrown = imgx
                    End If
                Catch myerror As Exception
                    IconToksanBrown = Nothing
                End Try
            End If

            If rb.GetResourceID(I) = "ICON_ASTRIP_KUNSAN" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' IconKunsanBrown receives the same object imgx refers to, so the key
                        ' applied through imgx just above is what the field holds; the assignment
                        ' makes no separate copy.
                        IconKunsanBrown = imgx
                    End If
                Catch myerror As Exception
                    ' After this line the Catch ends and the loop continues with the next block
                    ' for the same I; no other literal can match that index, so the remaining
                    ' tests all fail.
                    IconKunsanBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_ASTRIP_KIMPOINT fills IconKimpoBrown; the two names differ.
            If rb.GetResourceID(I) = "ICON_ASTRIP_KIMPOINT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Worked example: with ICON_ASTRIP_KIMPOINT at index 15 of type IDX_GDI,
                        ' only this block matches index 15, and IconKimpoBrown takes the keyed
                        ' bitmap of entry 15.
                        IconKimpoBrown = imgx
                    End If
                Catch myerror As Exception
                    IconKimpoBrown = Nothing
                End Try
            End If

            ' Block order does not change what is stored: for any one index at most one literal
            ' matches, so moving this block above or below its neighbours leaves every field with
            ' the same result.
            If rb.GetResourceID(I) = "ICON_ASTRIP_SEOUL" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' A later call that finds ICON_ASTRIP_SEOUL again replaces this reference
                        ' with a newly fetched bitmap, and the object stored here earlier is no
                        ' longer held by this field.
                        IconSeoulBrown = imgx
                    End If
                Catch myerror As Exception
                    IconSeoulBrown = Nothing
                End Try
            End If

            ' The resource ID is spelled WANSAN while the field is IconWonsanBrown, so a text
            ' search for one spelling will not find the other.
            If rb.GetResourceID(I) = "ICON_ASTRIP_WANSAN" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Only the literal ICON_ASTRIP_WANSAN decides which entry lands here, so
                        ' renaming the field keeps the link, while changing the literal to another
                        ' spelling would stop this field from loading unless the bundle uses that
                        ' spelling.
                        IconWonsanBrown = imgx
                    End If
                Catch myerror As Exception
                    IconWonsanBrown = Nothing
                End Try
            End If

            ' The four long-runway blocks and the four plain runway blocks after them differ by
            ' orientation suffix, HORZ, VERT, 45 and 135, and each suffix fills its own field. A
            ' bundle lacking one orientation leaves only that one field as it was.
            If rb.GetResourceID(I) = "ICON_ASTRIP_LNG_HORZ" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconLngHorzBrown = imgx
                    End If
                Catch myerror As Exception
                    IconLngHorzBrown = Nothing
                End Try
            End If

            If rb.GetResourceID(I) = "ICON_ASTRIP_LNG_VERT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconLngVertBrown = imgx
                    End If
                Catch myerror As Exception
                    ' If ICON_ASTRIP_LNG_VERT is present but raises an exception in the Try,
                    ' IconLngVertBrown becomes Nothing while IconLngHorzBrown, loaded from a
                    ' different index, is kept.
                    IconLngVertBrown = Nothing
                End Try
            End If

            ' The numeric suffix is part of the literal, so ICON_ASTRIP_LNG_45 and ICON_ASTRIP_45
            ' are different IDs and fill IconLng45Brown and IconAstrip45Brown respectively.
            If rb.GetResourceID(I) = "ICON_ASTRIP_LNG_45" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconLng45Brown = imgx
                    End If
                Catch myerror As Exception
                    IconLng45Brown = Nothing
                End Try
            End If

            ' Worked example: a bundle holding ICON_ASTRIP_LNG_135 at index 11 of type IDX_GDI and
            ' nothing for LNG_45 reloads IconLng135Brown and leaves IconLng45Brown exactly as
            ' before.
            If rb.GetResourceID(I) = "ICON_ASTRIP_LNG_135" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' IconLng135Brown takes the keyed image only when ICON_ASTRIP_LNG_135 is
                        ' IDX_GDI; the plain 135 symbol further down is loaded into
                        ' IconAstrip135Brown by its own block.
                        IconLng135Brown = imgx
                    End If
                Catch myerror As Exception
                    IconLng135Brown = Nothing
                End Try
            End If

            ' The comparison is whole-string equality, so "ICON_ASTRIP_HORZ" never matches
            ' "ICON_ASTRIP_LNG_HORZ". Each runway variant needs its own block and its own field.
            If rb.GetResourceID(I) = "ICON_ASTRIP_HORZ" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconAstripHorzBrown = imgx
                    End If
                Catch myerror As Exception
                    IconAstripHorzBrown = Nothing
                End Try
            End If

            ' By the same exact match, "ICON_ASTRIP_VERT" does not pick up
            ' "ICON_ASTRIP_VERT_DOUBLE" or "ICON_ASTRIP_LNG_VERT", which are handled in separate
            ' blocks.
            If rb.GetResourceID(I) = "ICON_ASTRIP_VERT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' The plain vertical runway field is set only here, never by the double or
                        ' long vertical blocks, even when those entries come at a later index.
                        IconAstripVertBrown = imgx
                    End If
                Catch myerror As Exception
                    IconAstripVertBrown = Nothing
                End Try
            End If

            ' For each index this block and the ICON_ASTRIP_135 block below both run their ID
            ' tests, but neither fetches anything unless its own literal matches in full.
            If rb.GetResourceID(I) = "ICON_ASTRIP_45" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconAstrip45Brown = imgx
                    End If
                Catch myerror As Exception
                    IconAstrip45Brown = Nothing
                End Try
            End If

            ' ICON_ASTRIP_135 is tested after ICON_ASTRIP_45 for the same index, but since one
            ' index carries one ID, the two cannot both match it.
            If rb.GetResourceID(I) = "ICON_ASTRIP_135" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconAstrip135Brown = imgx
                    End If
                Catch myerror As Exception
                    IconAstrip135Brown = Nothing
                End Try
            End If

            ' The resource ID ICON_SAM fills IconSamSiteBrown.
            If rb.GetResourceID(I) = "ICON_SAM" Then
                ' ICON_SAM and ICON_AIRDEFENSE, further down, are separate IDs with separate
                ' fields, so loading one never fills or clears the other.
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Worked example: ICON_SAM at index 20 whose image fetch throws makes the
                        ' Catch below set IconSamSiteBrown to Nothing, while IconRadarBrown,
                        ' loaded from another index, is unaffected.
                        IconSamSiteBrown = imgx
                    End If
                Catch myerror As Exception
                    IconSamSiteBrown = Nothing
                End Try
            End If

            ' Worked example: ICON_RADAR appears at indices 2 and 9, both IDX_GDI. Index 2 stores
            ' its bitmap, then index 9 fetches a second one and replaces it. If the fetch for
            ' index 9 throws instead, IconRadarBrown ends as Nothing although index 2 loaded.
            If rb.GetResourceID(I) = "ICON_RADAR" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconRadarBrown = imgx
                    End If
                Catch myerror As Exception
                    IconRadarBrown = Nothing
                End Try
            End If

            ' For an entry of another type the Try body ends at the type test, so GetImageResource
            ' is never called for it and neither the key colour nor IconArmyBaseBrown is touched.
            If rb.GetResourceID(I) = "ICON_ARMYBASE" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconArmyBaseBrown = imgx
                    End If
                Catch myerror As Exception
                    IconArmyBaseBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_FIXARTIL fills IconFixedArtBrown.
            If rb.GetResourceID(I) = "ICON_FIXARTIL" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' IconFixedArtBrown is filled from ICON_FIXARTIL only; the self-propelled
                        ' and towed artillery entries further down never write to it.
                        IconFixedArtBrown = imgx
                    End If
                Catch myerror As Exception
                    IconFixedArtBrown = Nothing
                End Try
            End If

            ' GetImageResource runs only after the type test passes, so an ICON_NUCLEAR entry of
            ' another type is never read as an image.
            If rb.GetResourceID(I) = "ICON_NUCLEAR" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconNuclearBrown = imgx
                    End If
                Catch myerror As Exception
                    IconNuclearBrown = Nothing
                End Try
            End If

            ' Nothing is logged or shown when this Catch runs; an empty IconIndustryBrown is the
            ' only trace that the entry could not be loaded.
            If rb.GetResourceID(I) = "ICON_INDUSTRY" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconIndustryBrown = imgx
                    End If
                Catch myerror As Exception
                    IconIndustryBrown = Nothing
                End Try
            End If

            ' The horizontal and vertical bridge symbols are separate entries, so a bundle holding
            ' only ICON_BRIDGE_HORZ updates IconBridgeHorzBrown and leaves IconBridgeVertBrown as
            ' it was.
            If rb.GetResourceID(I) = "ICON_BRIDGE_HORZ" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconBridgeHorzBrown = imgx
                    End If
                Catch myerror As Exception
                    IconBridgeHorzBrown = Nothing
                End Try
            End If

            If rb.GetResourceID(I) = "ICON_BRIDGE_VERT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconBridgeVertBrown = imgx
                    End If
                Catch myerror As Exception
                    ' Clearing IconBridgeVertBrown here does not affect IconBridgeHorzBrown, even
                    ' when both entries come from the same bundle in the same pass.
                    IconBridgeVertBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_COM_CONTRL fills IconCCCBrown, so searching for either name
            ' alone will not show this link.
            If rb.GetResourceID(I) = "ICON_COM_CONTRL" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Once stored, IconCCCBrown keeps this bitmap until a later match for
                        ' ICON_COM_CONTRL replaces it or a failed later match clears it.
                        IconCCCBrown = imgx
                    End If
                Catch myerror As Exception
                    IconCCCBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_DEPO fills IconDepotBrown; the two spellings differ.
            If rb.GetResourceID(I) = "ICON_DEPO" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' The bundle must spell the ID exactly as ICON_DEPO; an entry named
                        ' ICON_DEPOT would not match and would leave IconDepotBrown unchanged.
                        IconDepotBrown = imgx
                    End If
                Catch myerror As Exception
                    IconDepotBrown = Nothing
                End Try
            End If

            ' MakeTransparent alters the fetched bitmap itself, so IconPortBrown ends up with the
            ' keyed pixels and no unkeyed copy of the port symbol is kept by this method.
            If rb.GetResourceID(I) = "ICON_PORT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconPortBrown = imgx
                    End If
                Catch myerror As Exception
                    IconPortBrown = Nothing
                End Try
            End If

            ' City, town and village are three separate IDs with three fields. Because the match
            ' is on the whole string, ICON_CITY would not catch a longer ID that merely begins
            ' with the same text.
            If rb.GetResourceID(I) = "ICON_CITY" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconCityBrown = imgx
                    End If
                Catch myerror As Exception
                    IconCityBrown = Nothing
                End Try
            End If

            ' Worked example: ICON_TOWN at index 0 and ICON_CITY at index 1 load in bundle order,
            ' but because they fill different fields the order has no effect on either result.
            If rb.GetResourceID(I) = "ICON_TOWN" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconTownBrown = imgx
                    End If
                Catch myerror As Exception
                    IconTownBrown = Nothing
                End Try
            End If

            If rb.GetResourceID(I) = "ICON_VILLAGE" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconVillageBrown = imgx
                    End If
                Catch myerror As Exception
                    IconVillageBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_GEOPOINT fills IconIntersectionBrown; the field name does not
            ' follow the ID.
            If rb.GetResourceID(I) = "ICON_GEOPOINT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconIntersectionBrown = imgx
                    End If
                Catch myerror As Exception
                    IconIntersectionBrown = Nothing
                End Try
            End If

            ' Worked example with a four-entry bundle: ICON_CITY, ICON_NAVBEACON, an ID no block
            ' knows and ICON_TOWN. Indices 0, 1 and 3 fill IconCityBrown, IconNavBeaconBrown and
            ' IconTownBrown; index 2 passes all 53 tests without a match and changes nothing.
            If rb.GetResourceID(I) = "ICON_NAVBEACON" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconNavBeaconBrown = imgx
                    End If
                Catch myerror As Exception
                    IconNavBeaconBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_FIXED_WING fills IconSquadronBrown; the field name does not
            ' follow the ID.
            If rb.GetResourceID(I) = "ICON_FIXED_WING" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' IconSquadronBrown is set only by ICON_FIXED_WING entries; no other ID in
                        ' this loop writes to it.
                        IconSquadronBrown = imgx
                    End If
                Catch myerror As Exception
                    IconSquadronBrown = Nothing
                End Try
            End If

            ' The resource ID is spelled AIRDEFENSE and the field IconAirDefenceBrown. The
            ' spellings differ, so a search for one spelling misses the other.
            If rb.GetResourceID(I) = "ICON_AIRDEFENSE" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' Worked example: a bundle holding ICON_AIRDEFENSE at index 30 as IDX_GDI
                        ' fills IconAirDefenceBrown from entry 30, while an entry spelled
                        ' ICON_AIRDEFENCE would match no block and be ignored.
                        IconAirDefenceBrown = imgx
                    End If
                Catch myerror As Exception
                    IconAirDefenceBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_AIRMOBINFANT fills IconAirMobileBrown.
            If rb.GetResourceID(I) = "ICON_AIRMOBINFANT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconAirMobileBrown = imgx
                    End If
                Catch myerror As Exception
                    IconAirMobileBrown = Nothing
                End Try
            End If

            ' Each ground unit symbol below has its own literal and field; an entry whose ID none
            ' of these literals spells exactly is ignored by the whole loop.
            If rb.GetResourceID(I) = "ICON_ARMOR" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconArmorBrown = imgx
                    End If
                Catch myerror As Exception
                    IconArmorBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_ARMCAV fills IconArmorCavBrown.
            If rb.GetResourceID(I) = "ICON_ARMCAV" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconArmorCavBrown = imgx
                    End If
                Catch myerror As Exception
                    IconArmorCavBrown = Nothing
                End Try
            End If

            ' If GetImageResource throws for this entry, imgx is not reassigned and still refers
            ' to the last bitmap fetched by an earlier block, but that bitmap is not stored here;
            ' the Catch sets IconEngineerBrown to Nothing.
            If rb.GetResourceID(I) = "ICON_ENGINEER" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconEngineerBrown = imgx
                    End If
                Catch myerror As Exception
                    IconEngineerBrown = Nothing
                End Try
            End If

            ' An ID must match exactly, including the underscore, so an entry named ICONHQ, or
            ' ICON_HQ followed by further text, never reaches IconHqBrown.
            If rb.GetResourceID(I) = "ICON_HQ" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconHqBrown = imgx
                    End If
                Catch myerror As Exception
                    IconHqBrown = Nothing
                End Try
            End If

            ' ICON_INFANTRY and ICON_MECINFANTRY are matched whole, so the mechanised entry never
            ' fills IconInfantryBrown even though its ID ends in INFANTRY.
            If rb.GetResourceID(I) = "ICON_INFANTRY" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconInfantryBrown = imgx
                    End If
                Catch myerror As Exception
                    IconInfantryBrown = Nothing
                End Try
            End If

            If rb.GetResourceID(I) = "ICON_MECINFANTRY" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconMechInfantryBrown = imgx
                    End If
                Catch myerror As Exception
                    IconMechInfantryBrown = Nothing
                End Try
            End If

            ' A failure caught in any earlier block does not stop the loop, so ICON_MULTIROCKET is
            ' still found and loaded when it sits at a later index than a broken entry.
            If rb.GetResourceID(I) = "ICON_MULTIROCKET" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconMultiRocketBrown = imgx
                    End If
                Catch myerror As Exception
                    IconMultiRocketBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_SURFACEMISS fills IconMissileBrown.
            If rb.GetResourceID(I) = "ICON_SURFACEMISS" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' IconMissileBrown comes from ICON_SURFACEMISS, so a bundle entry under
                        ' any other missile ID leaves it as it was.
                        IconMissileBrown = imgx
                    End If
                Catch myerror As Exception
                    IconMissileBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_SPARTIL fills IconSpArtBrown, which is kept apart from the
            ' towed artillery symbol that follows.
            If rb.GetResourceID(I) = "ICON_SPARTIL" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconSpArtBrown = imgx
                    End If
                Catch myerror As Exception
                    IconSpArtBrown = Nothing
                End Try
            End If

            ' ICON_TOWEDART and ICON_SPARTIL are two IDs with two fields, so a bundle missing one
            ' artillery symbol leaves only its own field unchanged.
            If rb.GetResourceID(I) = "ICON_TOWEDART" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconTowedArtBrown = imgx
                    End If
                Catch myerror As Exception
                    ' Only IconTowedArtBrown is cleared by this Catch; IconSpArtBrown, stored by
                    ' the block above from a different index, keeps its bitmap.
                    IconTowedArtBrown = Nothing
                End Try
            End If

            ' The naval symbols from here to the end are loaded with the same steps as the ground
            ' ones; only the literal and the field differ in each block.
            If rb.GetResourceID(I) = "ICON_CARRIER" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconCarrierBrown = imgx
                    End If
                Catch myerror As Exception
                    IconCarrierBrown = Nothing
                End Try
            End If

            ' Each naval block reads the entry's type afresh through intIndex, so two naval IDs
            ' with different types in the same bundle are judged separately.
            If rb.GetResourceID(I) = "ICON_CRUISER" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconCruiserBrown = imgx
                    End If
                Catch myerror As Exception
                    IconCruiserBrown = Nothing
                End Try
            End If

            ' Worked example: a bundle with ICON_DESTROYER at index 40 of a type other than
            ' IDX_GDI and no other destroyer entry leaves IconDestroyerBrown holding what it had
            ' before this call, even if other naval fields are reloaded in the same pass.
            If rb.GetResourceID(I) = "ICON_DESTROYER" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconDestroyerBrown = imgx
                    End If
                Catch myerror As Exception
                    IconDestroyerBrown = Nothing
                End Try
            End If

            If rb.GetResourceID(I) = "ICON_FRIGATE" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconFrigateBrown = imgx
                    End If
                Catch myerror As Exception
                    IconFrigateBrown = Nothing
                End Try
            End If

            ' ICON_PTBOAT is compared whole, so it cannot be caught by any shorter or longer ID
            ' that shares part of its text.
            If rb.GetResourceID(I) = "ICON_PTBOAT" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconPtBoatBrown = imgx
                    End If
                Catch myerror As Exception
                    IconPtBoatBrown = Nothing
                End Try
            End If

            ' The resource ID ICON_SUPPLYSHIP fills IconSupplyBrown.
            If rb.GetResourceID(I) = "ICON_SUPPLYSHIP" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        ' IconSupplyBrown takes its image from ICON_SUPPLYSHIP only, separate from
                        ' ICON_TANKER, which fills IconTankerBrown in the last block.
                        IconSupplyBrown = imgx
                    End If
                Catch myerror As Exception
                    IconSupplyBrown = Nothing
                End Try
            End If

            ' This is the last of the 53 tests for each index; after it the loop moves to I + 1,
            ' and after index NumResources - 1 the method returns without reporting which symbols
            ' loaded or failed, so only the fields show the outcome.
            If rb.GetResourceID(I) = "ICON_TANKER" Then
                Dim intIndex As Integer = I
                Try
                    Dim tt As BMSUtils.BMSUtils.Resources.F4ResourceType = rb.GetResourceType(intIndex)
                    If tt = BMSUtils.BMSUtils.Resources.F4ResourceType.IDX_GDI Then
                        imgx = rb.GetImageResource(intIndex)
                        Dim oTransColor As Color = Color.FromArgb(0, 248, 0, 248)
                        imgx.MakeTransparent(oTransColor)
                        IconTankerBrown = imgx
                    End If
                Catch myerror As Exception
                    ' A failure for this last ID is handled like any other: only IconTankerBrown
                    ' is cleared and the loop still moves on to any remaining indices.
                    IconTankerBrown = Nothing
                End Try
            End If
        Next
    End Sub
End Class
