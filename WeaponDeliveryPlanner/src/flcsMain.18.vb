Option Strict Off
Option Explicit On

Imports System.IO
Imports BMSUtils.BMSUtils.Resources

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form
#Region "Map Control"
    ''' <summary>
    ''' Loads the white map symbols from the whtdark bundle into the Icon...White fields, with the
    ''' key colour made transparent. A field is written only when its resource ID is found in the
    ''' bundle. Icons that are absent keep whatever they held before, and icons that fail to load
    ''' become Nothing, so callers must cope with both cases.
    ''' </summary>
    Private Sub LoadIconWhite()
        ' Until blnLoaded is set, the method does nothing at all, not even the FlagBlank fill, and
        ' every icon field stays as it was.
        If Not blnLoaded Then Exit Sub
        ' The same early exit applies when no art directory is known. The fallback to strFalconDir
        ' below is reached only when artdir is set but lacks the bundle.
        If IsNothing(artdir) Then Exit Sub

        ' FlagBlank is painted before any file check. It turns white even when no bundle is found
        ' and the method exits early.
        Using g As Graphics = Graphics.FromImage(FlagBlank), br As New SolidBrush(System.Drawing.Color.White)
            ' Only the 53 by 31 area at the top-left corner is filled. If FlagBlank is larger, the
            ' pixels outside that area keep their previous contents.
            g.FillRectangle(br, New Rectangle(0, 0, 53, 31))
        End Using

        ' Temporary holder only. The field each block assigns it to is what later drawing uses.
        Dim bmp As Bitmap = Nothing

        ' open resource
        Dim strPath As String = artdir
        ' Mid with start equal to Length returns the last character. "C:\art" becomes "C:\art\",
        ' while "C:\art\" is left as it is.
        If Not Mid(strPath, strPath.Length, 1) = "\" Then strPath += "\"
        ' For example, artdir "C:\art" gives "C:\art\resource\whtdark.idx".
        Dim strfname As String = strPath & "resource\whtdark.idx"
        ' File.Exists returns False instead of throwing when a path is malformed or cannot be
        ' reached, so an unreadable art directory quietly falls through to strFalconDir. Once the
        ' artdir file exists, the strFalconDir path is never tried, even if that file later fails
        ' to load in rbr.Load.
        If Not File.Exists(strfname) Then
            ' Unlike artdir, strFalconDir is not normalised here and is joined with a leading
            ' backslash. For example, "D:\Sim" gives "D:\Sim\data\art\resource\whtdark.idx".
            strfname = strFalconDir & "\data\art\resource\whtdark.idx"
        End If

        ' When neither file exists, no icon field is touched, but FlagBlank has already been
        ' whitened.
        If Not File.Exists(strfname) Then Exit Sub
        ' A new reader is made on each call, so nothing read from an earlier bundle carries into
        ' this pass. Only the icon fields outlive the call. That is why a second call that finds a
        ' smaller bundle leaves the icons it lacks exactly as the first call left them.
        Dim rbr As New F4ResourceBundleReader
        ' Load is outside any Try, so a bundle that cannot be read raises to the caller. Only
        ' failures for single icons inside the loop are caught.
        rbr.Load(strfname)

        ' The upper bound NumResources - 1 is evaluated once, when the loop starts. With 0
        ' resources it is -1 and the body never runs. With 3 resources the loop visits indices 0,
        ' 1 and 2 in ascending order, which is what makes a later duplicate win.
        Dim resindex As Integer
        ' Each index is tested against every ID below using separate If statements, not ElseIf.
        ' The IDs are all different, so at most one block fires per index. If the bundle lists an
        ' ID twice, the later index overwrites the earlier result. A bundle with zero resources
        ' skips the loop and changes no icon field.
        For resindex = 0 To rbr.NumResources - 1
            ' In VB, a Dim inside a loop body without an initializer is not reset on each pass, so
            ' mytype and i can still hold values from the previous index. Every block assigns both
            ' before reading them, so a carried value is never used.
            Dim mytype As F4ResourceType
            ' Holds the same value as resindex and is used for the calls inside each block.
            Dim i As Integer
            ' Matching uses exact string equality against the bundle's resource ID. The receiving
            ' field does not have to share that name. To add an icon, copy a whole block, then
            ' change both the ID and the target field, and keep the Catch clearing the same field
            ' the Try assigns.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_VERT_DOUBLE" Then
                ' GetResourceID in the If above runs outside the Try. If it throws, the exception
                ' leaves the method at once. Fields assigned at earlier indices keep their new
                ' images, and every field not yet reached keeps its value from before the call.
                i = resindex
                ' The Try covers everything from the type lookup to the field assignment. A
                ' failure at any of those steps lands in the single Catch below and affects only
                ' this icon, while the blocks after it still run for the same index.
                Try
                    ' The type is looked up only after the ID has matched, so a resource whose ID
                    ' is not listed in this loop is never queried for its type or its image.
                    mytype = rbr.GetResourceType(i)
                    ' Only resources of type 100 are read as images. A matching ID of any other
                    ' type is skipped without clearing the field, so that field keeps its earlier
                    ' value.
                    If mytype = CType(100, F4ResourceType) Then
                        ' bmp holds a reference, and the assignment to the field below copies that
                        ' reference, not the pixels. After this block, bmp and IconVertDblWhite
                        ' point at the same Bitmap, so disposing bmp would also break the stored
                        ' icon.
                        bmp = rbr.GetImageResource(i)
                        ' Colour key of red 248, green 0, blue 248. Pixels of that colour in the
                        ' loaded image become transparent, so the symbol can be drawn over the
                        ' map.
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        ' The key is applied before the field is assigned, so on success the field
                        ' never holds the untreated image.
                        bmp.MakeTransparent(mytrans)
                        IconVertDblWhite = bmp
                    End If
                Catch ex As Exception
                    ' Any failure while reading the type or the image, or in MakeTransparent,
                    ' clears this icon and throws away any value from an earlier call. A Nothing
                    ' image also lands here, because calling MakeTransparent on Nothing throws.
                    ' The loop then carries on with the next index.
                    IconVertDblWhite = Nothing
                End Try
            End If
            ' Same steps as the block above, for ICON_ASTRIP_SUNCHON into IconSunchonWhite. Each
            ' block calls GetResourceID again instead of reading it once, so one index costs 53 ID
            ' lookups. A bundle of 200 resources makes 10,600 such calls in all.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_SUNCHON" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconSunchonWhite = bmp
                    End If
                Catch ex As Exception
                    IconSunchonWhite = Nothing
                End Try
            End If
            ' The = test on strings follows the project's Option Compare setting, because this
            ' file sets none. Under the default Binary setting the match is case-sensitive, so an
            ' entry spelled icon_astrip_panghyon would not fill IconPanghyonWhite.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_PANGHYON" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconPanghyonWhite = bmp
                    End If
                Catch ex As Exception
                    IconPanghyonWhite = Nothing
                End Try
            End If
            ' For example, an ICON_ASTRIP_ONCHON entry of type 100 at index 7 gives
            ' IconOnchonWhite its keyed image when the loop reaches 7. Before that index, and
            ' afterwards if the entry is not type 100, IconOnchonWhite shows whatever the previous
            ' call left there.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_ONCHON" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconOnchonWhite = bmp
                    End If
                Catch ex As Exception
                    IconOnchonWhite = Nothing
                End Try
            End If
            ' If GetImageResource returns an image but MakeTransparent then throws, the untreated
            ' image is left only in bmp and IconToksanWhite becomes Nothing. The next block that
            ' reads an image replaces bmp, so that untreated image is no longer referenced here.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_TOKSAN" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconToksanWhite = bmp
                    End If
                Catch ex As Exception
                    IconToksanWhite = Nothing
                End Try
            End If
            ' The key colour and the type 100 test are written out again in every block. Changing
            ' either means editing all 53 copies the same way, and a copy left with a different
            ' value would treat just that one icon differently.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_KUNSAN" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconKunsanWhite = bmp
                    End If
                Catch ex As Exception
                    IconKunsanWhite = Nothing
                End Try
            End If
            ' The ID "ICON_ASTRIP_KIMPOINT" feeds IconKimpoWhite. Nothing links the two names, so
            ' renaming either side means checking the other by hand.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_KIMPOINT" Then
                ' A failure in this block sets IconKimpoWhite to Nothing but does not stop the
                ' loop. If a later index carries ICON_ASTRIP_KIMPOINT again and loads cleanly,
                ' that later entry refills the field before the method returns.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconKimpoWhite = bmp
                    End If
                Catch ex As Exception
                    IconKimpoWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_SEOUL" Then
                ' The Catch discards the exception without recording it. When IconSeoulWhite turns
                ' out to be Nothing, the cause is not kept anywhere, and only stepping through
                ' this block shows whether the type, the image read or MakeTransparent failed.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconSeoulWhite = bmp
                    End If
                Catch ex As Exception
                    IconSeoulWhite = Nothing
                End Try
            End If
            ' The ID "ICON_ASTRIP_WANSAN" feeds IconWonsanWhite. The ID must follow the bundle's
            ' spelling, not the field's.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_WANSAN" Then
                i = resindex
                Try
                    ' Type and image are fetched by index, not by ID, so i must stay equal to
                    ' resindex. If the two ever diverged, the block would read a different
                    ' resource from the one whose ID matched, and IconWonsanWhite would get the
                    ' wrong image.
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconWonsanWhite = bmp
                    End If
                Catch ex As Exception
                    IconWonsanWhite = Nothing
                End Try
            End If
            ' The LNG_ entries fill their own fields, separate from the plain ICON_ASTRIP_HORZ,
            ' _VERT, _45 and _135 entries further down. A bundle that holds only one of these sets
            ' leaves the other set's fields unchanged.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_LNG_HORZ" Then
                ' Exact matching also keeps ICON_ASTRIP_LNG_HORZ apart from ICON_ASTRIP_HORZ.
                ' Neither test is a prefix or substring check, so each of these two entries can
                ' only ever fill its own field.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconLngHorzWhite = bmp
                    End If
                Catch ex As Exception
                    IconLngHorzWhite = Nothing
                End Try
            End If
            ' Each of the four LNG_ blocks writes one field only. The orientations load
            ' independently, so a bundle missing one of them leaves a gap in that set without
            ' affecting the other three.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_LNG_VERT" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconLngVertWhite = bmp
                    End If
                Catch ex As Exception
                    IconLngVertWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_LNG_45" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconLng45White = bmp
                    End If
                Catch ex As Exception
                    IconLng45White = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_LNG_135" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconLng135White = bmp
                    End If
                Catch ex As Exception
                    IconLng135White = Nothing
                End Try
            End If
            ' ICON_ASTRIP_HORZ fills IconAstripHorzWhite, which carries Astrip in its name, while
            ' the LNG_ set above uses IconLng names. When tracing where an image comes from,
            ' search for the field name, because the ID and the field prefix differ.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_HORZ" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconAstripHorzWhite = bmp
                    End If
                Catch ex As Exception
                    IconAstripHorzWhite = Nothing
                End Try
            End If
            ' Because matching is exact equality, this block does not also fire for
            ' ICON_ASTRIP_VERT_DOUBLE, which has its own block at the top of the loop.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_VERT" Then
                ' If this entry fails to load, IconAstripVertWhite becomes Nothing.
                ' IconVertDblWhite, which is filled by its own block at the top of the loop, is
                ' not touched by this Catch.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconAstripVertWhite = bmp
                    End If
                Catch ex As Exception
                    IconAstripVertWhite = Nothing
                End Try
            End If
            ' Blocks do not depend on one another. The Catch here clears only IconAstrip45White,
            ' and the same index is then still tested against every block that follows before the
            ' loop moves on.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_45" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconAstrip45White = bmp
                    End If
                Catch ex As Exception
                    IconAstrip45White = Nothing
                End Try
            End If
            ' There is no Continue For after a match. Even once ICON_ASTRIP_135 has been handled,
            ' every later If is still evaluated for this index, although none of them can match
            ' because all the IDs differ.
            If rbr.GetResourceID(resindex) = "ICON_ASTRIP_135" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconAstrip135White = bmp
                    End If
                Catch ex As Exception
                    IconAstrip135White = Nothing
                End Try
            End If
            ' From here on the IDs are not airstrips. Block order has no effect on the results,
            ' because each block tests a different ID.
            If rbr.GetResourceID(resindex) = "ICON_SAM" Then
                ' ICON_SAM fills IconSamSiteWhite. The field name adds Site, so a text search for
                ' the ID alone will not find the field.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconSamSiteWhite = bmp
                    End If
                Catch ex As Exception
                    IconSamSiteWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_RADAR" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconRadarWhite = bmp
                    End If
                Catch ex As Exception
                    IconRadarWhite = Nothing
                End Try
            End If
            ' ICON_ARMYBASE fills IconArmyBaseWhite. If the bundle holds this entry at a type
            ' other than 100, the earlier IconArmyBaseWhite survives this call, so an image from a
            ' previous bundle can sit beside freshly loaded icons.
            If rbr.GetResourceID(resindex) = "ICON_ARMYBASE" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconArmyBaseWhite = bmp
                    End If
                Catch ex As Exception
                    IconArmyBaseWhite = Nothing
                End Try
            End If
            ' ICON_FIXARTIL fills IconFixedArtWhite. The ID and the field spell the word
            ' differently, so keep both spellings as they are when copying this block for a new
            ' icon.
            If rbr.GetResourceID(resindex) = "ICON_FIXARTIL" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconFixedArtWhite = bmp
                    End If
                Catch ex As Exception
                    IconFixedArtWhite = Nothing
                End Try
            End If
            ' A failure here leaves IconNuclearWhite as Nothing until a later call to this method
            ' loads it again. Clearing the field here also discards any image from an earlier
            ' call.
            If rbr.GetResourceID(resindex) = "ICON_NUCLEAR" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconNuclearWhite = bmp
                    End If
                Catch ex As Exception
                    IconNuclearWhite = Nothing
                End Try
            End If
            ' Each icon has its own Try, so one corrupt ICON_INDUSTRY image costs only
            ' IconIndustryWhite. The 52 other blocks still load their icons from the same bundle.
            If rbr.GetResourceID(resindex) = "ICON_INDUSTRY" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconIndustryWhite = bmp
                    End If
                Catch ex As Exception
                    IconIndustryWhite = Nothing
                End Try
            End If
            ' ICON_BRIDGE_HORZ here and ICON_BRIDGE_VERT below fill separate fields. A bundle with
            ' only one of the two orientations leaves the other bridge field unchanged.
            If rbr.GetResourceID(resindex) = "ICON_BRIDGE_HORZ" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconBridgeHorzWhite = bmp
                    End If
                Catch ex As Exception
                    IconBridgeHorzWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_BRIDGE_VERT" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconBridgeVertWhite = bmp
                    End If
                Catch ex As Exception
                    IconBridgeVertWhite = Nothing
                End Try
            End If
            ' ICON_COM_CONTRL fills IconCCCWhite. Nothing in the names links them, so a rename on
            ' either side must be matched here by hand.
            If rbr.GetResourceID(resindex) = "ICON_COM_CONTRL" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconCCCWhite = bmp
                    End If
                Catch ex As Exception
                    IconCCCWhite = Nothing
                End Try
            End If
            ' ICON_DEPO fills IconDepotWhite. The field adds a letter that the ID does not have,
            ' so the ID must be matched exactly as the bundle lists it.
            If rbr.GetResourceID(resindex) = "ICON_DEPO" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconDepotWhite = bmp
                    End If
                Catch ex As Exception
                    IconDepotWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_PORT" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconPortWhite = bmp
                    End If
                Catch ex As Exception
                    IconPortWhite = Nothing
                End Try
            End If
            ' ICON_CITY, ICON_TOWN and ICON_VILLAGE are handled by three separate blocks, each
            ' with its own field. The three symbols therefore load, fail or stay unchanged
            ' independently of one another.
            If rbr.GetResourceID(resindex) = "ICON_CITY" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconCityWhite = bmp
                    End If
                Catch ex As Exception
                    IconCityWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_TOWN" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconTownWhite = bmp
                    End If
                Catch ex As Exception
                    IconTownWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_VILLAGE" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconVillageWhite = bmp
                    End If
                Catch ex As Exception
                    IconVillageWhite = Nothing
                End Try
            End If
            ' ICON_GEOPOINT fills IconIntersectionWhite, a field whose name shares no word with
            ' its ID. Search by the ID string to find which field it feeds.
            If rbr.GetResourceID(resindex) = "ICON_GEOPOINT" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconIntersectionWhite = bmp
                    End If
                Catch ex As Exception
                    IconIntersectionWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_NAVBEACON" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconNavBeaconWhite = bmp
                    End If
                Catch ex As Exception
                    IconNavBeaconWhite = Nothing
                End Try
            End If
            ' ICON_FIXED_WING fills IconSquadronWhite. As with ICON_GEOPOINT, the field name gives
            ' no hint of the ID it is loaded from.
            If rbr.GetResourceID(resindex) = "ICON_FIXED_WING" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconSquadronWhite = bmp
                    End If
                Catch ex As Exception
                    IconSquadronWhite = Nothing
                End Try
            End If
            ' The ID "ICON_AIRDEFENSE" feeds IconAirDefenceWhite, and the ID keeps the bundle's
            ' spelling.
            If rbr.GetResourceID(resindex) = "ICON_AIRDEFENSE" Then
                ' If this ID appears twice and the later entry fails, this Catch wipes the image
                ' that the earlier entry loaded. Every Catch clears its field whatever the field
                ' held before.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconAirDefenceWhite = bmp
                    End If
                Catch ex As Exception
                    IconAirDefenceWhite = Nothing
                End Try
            End If
            ' ICON_AIRMOBINFANT fills IconAirMobileWhite. The ID abbreviates differently from the
            ' field name, so copy the ID from the bundle rather than deriving it from the field.
            If rbr.GetResourceID(resindex) = "ICON_AIRMOBINFANT" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconAirMobileWhite = bmp
                    End If
                Catch ex As Exception
                    IconAirMobileWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_ARMOR" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconArmorWhite = bmp
                    End If
                Catch ex As Exception
                    IconArmorWhite = Nothing
                End Try
            End If
            ' ICON_ARMCAV fills IconArmorCavWhite, while ICON_ARMOR above fills IconArmorWhite. A
            ' load failure in either block leaves the other field as it was loaded.
            If rbr.GetResourceID(resindex) = "ICON_ARMCAV" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconArmorCavWhite = bmp
                    End If
                Catch ex As Exception
                    IconArmorCavWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_ENGINEER" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconEngineerWhite = bmp
                    End If
                Catch ex As Exception
                    IconEngineerWhite = Nothing
                End Try
            End If
            ' Each block declares its own mytrans. The name is reused in every block, which
            ' compiles only because each Dim sits inside its own If and Try scope.
            If rbr.GetResourceID(resindex) = "ICON_HQ" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconHqWhite = bmp
                    End If
                Catch ex As Exception
                    IconHqWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_INFANTRY" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconInfantryWhite = bmp
                    End If
                Catch ex As Exception
                    IconInfantryWhite = Nothing
                End Try
            End If
            ' ICON_MECINFANTRY fills IconMechInfantryWhite. The field spells Mech with an h and
            ' the ID does not, so keep both spellings unchanged.
            If rbr.GetResourceID(resindex) = "ICON_MECINFANTRY" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconMechInfantryWhite = bmp
                    End If
                Catch ex As Exception
                    IconMechInfantryWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_MULTIROCKET" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconMultiRocketWhite = bmp
                    End If
                Catch ex As Exception
                    IconMultiRocketWhite = Nothing
                End Try
            End If
            ' ICON_SURFACEMISS fills IconMissileWhite. The field keeps only part of the ID's
            ' wording.
            If rbr.GetResourceID(resindex) = "ICON_SURFACEMISS" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconMissileWhite = bmp
                    End If
                Catch ex As Exception
                    IconMissileWhite = Nothing
                End Try
            End If
            ' ICON_SPARTIL fills IconSpArtWhite, and ICON_TOWEDART below fills IconTowedArtWhite.
            ' These resemble IconFixedArtWhite by name only, because each one is read from its own
            ' bundle entry.
            If rbr.GetResourceID(resindex) = "ICON_SPARTIL" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconSpArtWhite = bmp
                    End If
                Catch ex As Exception
                    IconSpArtWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_TOWEDART" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconTowedArtWhite = bmp
                    End If
                Catch ex As Exception
                    IconTowedArtWhite = Nothing
                End Try
            End If
            ' The ship symbols from ICON_CARRIER through ICON_TANKER follow the same pattern. Each
            ' block reads its own entry, so the order of entries in the bundle does not change
            ' which field gets which image.
            If rbr.GetResourceID(resindex) = "ICON_CARRIER" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconCarrierWhite = bmp
                    End If
                Catch ex As Exception
                    IconCarrierWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_DESTROYER" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconDestroyerWhite = bmp
                    End If
                Catch ex As Exception
                    IconDestroyerWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_CRUISER" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconCruiserWhite = bmp
                    End If
                Catch ex As Exception
                    IconCruiserWhite = Nothing
                End Try
            End If
            If rbr.GetResourceID(resindex) = "ICON_FRIGATE" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconFrigateWhite = bmp
                    End If
                Catch ex As Exception
                    IconFrigateWhite = Nothing
                End Try
            End If
            ' ICON_PTBOAT fills IconPtBoatWhite with the same colour key as every other block. Any
            ' pixel in this image that has exactly that colour becomes transparent along with the
            ' background.
            If rbr.GetResourceID(resindex) = "ICON_PTBOAT" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconPtBoatWhite = bmp
                    End If
                Catch ex As Exception
                    IconPtBoatWhite = Nothing
                End Try
            End If
            ' ICON_SUPPLYSHIP fills IconSupplyWhite. The field drops the last word of the ID.
            If rbr.GetResourceID(resindex) = "ICON_SUPPLYSHIP" Then
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconSupplyWhite = bmp
                    End If
                Catch ex As Exception
                    IconSupplyWhite = Nothing
                End Try
            End If
            ' This is the last ID checked. Any bundle entry not named in this loop is ignored.
            If rbr.GetResourceID(resindex) = "ICON_TANKER" Then
                ' After this last block, the loop moves on to the next index. When the loop ends,
                ' bmp still points at the image read last, which is the same object its field
                ' holds.
                i = resindex
                Try
                    mytype = rbr.GetResourceType(i)
                    If mytype = CType(100, F4ResourceType) Then
                        bmp = rbr.GetImageResource(i)
                        Dim mytrans As System.Drawing.Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(mytrans)
                        IconTankerWhite = bmp
                    End If
                Catch ex As Exception
                    IconTankerWhite = Nothing
                End Try
            End If
        Next resindex
    End Sub
#End Region
End Class
