Imports System.IO
Imports BMSUtils.BMSUtils.Resources

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

#Region "Load Art"
    ''' <summary>
    ''' Loads the blue icon bitmaps from the bludark.idx resource bundle into the Icon...Blue
    ''' fields. A field keeps its previous value when its entry is missing from the bundle or is not
    ''' a bitmap. It is set to Nothing when extraction throws. Drawing code using these fields
    ''' therefore has to handle both an earlier image and Nothing.
    ''' </summary>
    Private Sub LoadIconBlue()
        ' While blnLoaded is False or artdir is Nothing, nothing changes, not even the white fill
        ' of FlagBlank below.
        If Not blnLoaded Then Return
        ' The two guards run in order and come before any drawing. Once loading has finished and
        ' artdir is set, the method can simply be called again, and each such call repeats the
        ' full search and load.
        If IsNothing(artdir) Then Return
        ' The white fill runs before the bundle is located, so FlagBlank is cleared even when no
        ' bundle is found and the method returns early.
        Using g As Graphics = Graphics.FromImage(FlagBlank)
            ' Only the 53 by 31 pixel area from the top-left corner is painted; any part of FlagBlank
            ' outside it stays as it was.
            Using br As New SolidBrush(Color.White)
                ' Graphics.FromImage needs FlagBlank to be a non-indexed image that is not
                ' Nothing, or it raises. Because this fill is outside any Try, that exception
                ' reaches the caller before any icon is touched. The rectangle covers x from 0 to
                ' 52 and y from 0 to 30, since width and height count pixels from the origin.
                g.FillRectangle(br, New Rectangle(0, 0, 53, 31))
            End Using
        End Using
        ' b is reused by every block below. Each field keeps its own reference to the bitmap it
        ' was given, so later reassignments of b leave fields already set unchanged.
        Dim b As Bitmap = Nothing
        ' The separator check and the append below work on this local copy. Strings are immutable,
        ' so artdir keeps its value for any other code that reads it.
        Dim AdvancedPath As String = artdir
        ' Mid with a start equal to the length returns the last character, e.g. "...\art" gives
        ' "t". A backslash is then appended, giving "...\art\resource\bludark.idx". A path already
        ' ending in "\" is used as is, so there is a single separator either way.
        Dim LastBit As String = Mid(AdvancedPath, AdvancedPath.Length, 1)
        ' Only a backslash counts as a trailing separator; a path ending in a forward slash still
        ' has a backslash appended after it.
        If LastBit <> "\" Then AdvancedPath += "\"
        ' Worked example: artdir "C:\Sim\art" gives "C:\Sim\art\resource\bludark.idx". If that
        ' file is absent and strFalconDir is "C:\Sim", the path tried next is
        ' "C:\Sim\data\art\resource\bludark.idx". File.Exists answers False rather than throwing
        ' for a path it cannot check, so an inaccessible location is treated like a missing file
        ' and leads to the fallback.
        Dim Filename As String = AdvancedPath + "resource\bludark.idx"
        ' Tried only when the file under artdir does not exist. The fallback adds a leading "\",
        ' so strFalconDir is expected without a trailing backslash.
        If Not File.Exists(Filename) Then Filename = strFalconDir + "\data\art\resource\bludark.idx"
        ' With neither bundle present the method returns and every icon keeps its previous value.
        If Not File.Exists(Filename) Then Return

        ' Load sits outside any Try, so an exception from it reaches the caller; only the per-icon
        ' extraction below is guarded.
        Dim reader = New F4ResourceBundleReader()
        ' Load has to finish before NumResources and the per-entry lookups are read, because all
        ' of them work on the bundle this reader holds. If the file exists but Load fails, the
        ' method stops here with FlagBlank already whitened and every icon field unchanged.
        reader.Load(Filename)
        ' i is the bundle position passed to every reader call in the loop. The upper bound
        ' NumResources - 1 is evaluated once, when the For starts; with zero resources it is -1
        ' and the body never runs.
        Dim i As Integer
        ' Every entry is checked against all 53 icon IDs through independent If blocks, so
        ' GetResourceID runs 53 times per entry. If the bundle held the same ID twice, the later
        ' entry would overwrite the field. A bundle with no resources leaves every icon unchanged.
        For i = 0 To reader.NumResources - 1
            ' id only ever equals i; the type and image lookups take the entry's index, not its
            ' string ID.
            Dim id As Integer
            ' The ID has to match the bundle's name exactly. The field it fills is named
            ' separately from it, so renaming a field does not change which entry it receives.
            If reader.GetResourceID(i) = "ICON_ASTRIP_VERT_DOUBLE" Then
                ' In VB a Dim without an initializer inside a loop body keeps its value from the
                ' previous pass, so id can still hold an earlier entry's index when this test
                ' succeeds. Assigning it here, before the Try, keeps the type and image lookups on
                ' the current entry.
                id = i
                ' The Try covers the type check, extraction and transparency, but not the
                ' GetResourceID comparison above, so an exception from the ID lookup still ends
                ' the whole loop.
                Try
                    ' Only bitmap entries are used; a matching ID of another type leaves the field
                    ' untouched rather than setting it to Nothing.
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        ' If GetImageResource returned Nothing, the MakeTransparent call below
                        ' would raise, and the Catch would then set IconVertDblBlue to Nothing,
                        ' the same outcome as a failed extraction.
                        b = reader.GetImageResource(id)
                        ' Pixels of this key color become transparent, so only the icon shape
                        ' covers the map. Every block uses the same key; changing it in one block
                        ' alone would make that icon keyed differently from the rest.
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        ' MakeTransparent changes b itself, so the field assigned next holds the
                        ' keyed bitmap.
                        b.MakeTransparent(TransparentColor)
                        ' The assignment comes last, so the field is set only after extraction and
                        ' keying both finished without an exception.
                        IconVertDblBlue = b
                    End If
                Catch ex As Exception
                    ' Any exception clears the field, including an icon loaded by an earlier call,
                    ' so this icon is then absent rather than left at an older image.
                    IconVertDblBlue = Nothing
                End Try
            End If
            ' This is a separate If rather than ElseIf, so the same entry is tested again. Because
            ' the IDs are distinct strings, at most one block acts on any entry.
            If reader.GetResourceID(i) = "ICON_ASTRIP_SUNCHON" Then
                ' Every block from here down repeats the same steps for its own field: record the
                ' index, check the type, extract, key the color, then assign. Only the ID string
                ' and the target field differ, so a change to the handling must be made in each of
                ' the 53 blocks to keep them alike.
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        ' TransparentColor is declared inside each block's Try, so its scope ends
                        ' with that block and the same name can be declared again in every later
                        ' block without a conflict.
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconSunchonBlue = b
                    End If
                Catch ex As Exception
                    ' Nothing is logged or rethrown here, so a failed SUNCHON entry shows up only
                    ' as a Nothing field, and execution continues with the next ID test for the
                    ' same entry.
                    IconSunchonBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ASTRIP_PANGHYON" Then
                id = i
                Try
                    ' The type check comes before extraction, so an entry with this ID but another
                    ' resource type is never handed to GetImageResource.
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconPanghyonBlue = b
                    End If
                Catch ex As Exception
                    IconPanghyonBlue = Nothing
                End Try
            End If
            ' Worked example: if entry 7 is ICON_ASTRIP_ONCHON with bitmap type, this block sets
            ' id to 7, extracts and keys entry 7, and stores it in IconOnchonBlue. Every other
            ' block also tests entry 7 and finds its ID unequal, so no other field changes on that
            ' pass.
            If reader.GetResourceID(i) = "ICON_ASTRIP_ONCHON" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconOnchonBlue = b
                    End If
                Catch ex As Exception
                    IconOnchonBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ASTRIP_TOKSAN" Then
                id = i
                Try
                    ' An exception from GetResourceType also falls inside the Try, so it clears
                    ' IconToksanBlue rather than ending the loop.
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconToksanBlue = b
                    End If
                Catch ex As Exception
                    IconToksanBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ASTRIP_KUNSAN" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconKunsanBlue = b
                    End If
                Catch ex As Exception
                    ' Clearing here affects only IconKunsanBlue; the remaining tests still run for
                    ' this entry and later entries are still read.
                    IconKunsanBlue = Nothing
                End Try
            End If
            ' The entry named ICON_ASTRIP_KIMPOINT fills IconKimpoBlue; searching by field name
            ' will not find the ID string.
            If reader.GetResourceID(i) = "ICON_ASTRIP_KIMPOINT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        ' On success the field is replaced with a new bitmap. On a later call
                        ' whose bundle lacks this ID, IconKimpoBlue keeps the bitmap from the
                        ' earlier call.
                        IconKimpoBlue = b
                    End If
                Catch ex As Exception
                    IconKimpoBlue = Nothing
                End Try
            End If
            ' Worked example: entries 3 and 9 both carry ICON_ASTRIP_SEOUL, with 3 a bitmap and 9
            ' of another type. IconSeoulBlue ends with entry 3's keyed image, because entry 9
            ' fails the type check and leaves the field as it is.
            If reader.GetResourceID(i) = "ICON_ASTRIP_SEOUL" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconSeoulBlue = b
                    End If
                Catch ex As Exception
                    IconSeoulBlue = Nothing
                End Try
            End If
            ' The entry named ICON_ASTRIP_WANSAN fills IconWonsanBlue; the ID string, not the
            ' field name, decides the match.
            If reader.GetResourceID(i) = "ICON_ASTRIP_WANSAN" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        ' Each entry matches at most one ID, so the order of the blocks does not
                        ' affect the result; moving this block elsewhere in the loop body fills
                        ' IconWonsanBlue the same way.
                        IconWonsanBlue = b
                    End If
                Catch ex As Exception
                    IconWonsanBlue = Nothing
                End Try
            End If
            ' ICON_ASTRIP_LNG_HORZ and ICON_ASTRIP_HORZ are separate IDs: this one fills
            ' IconLngHorzBlue, and the other fills IconAstripHorzBlue further down.
            If reader.GetResourceID(i) = "ICON_ASTRIP_LNG_HORZ" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconLngHorzBlue = b
                    End If
                Catch ex As Exception
                    IconLngHorzBlue = Nothing
                End Try
            End If
            ' In the same way, ICON_ASTRIP_LNG_VERT fills IconLngVertBlue, ICON_ASTRIP_VERT fills
            ' IconAstripVertBlue and ICON_ASTRIP_VERT_DOUBLE fills IconVertDblBlue; three IDs
            ' sharing a stem go to three fields.
            If reader.GetResourceID(i) = "ICON_ASTRIP_LNG_VERT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconLngVertBlue = b
                    End If
                Catch ex As Exception
                    IconLngVertBlue = Nothing
                End Try
            End If
            ' The test is whole-string equality, so an entry named ICON_ASTRIP_LNG_45 never
            ' satisfies the ICON_ASTRIP_45 test below, even though both end in _45.
            If reader.GetResourceID(i) = "ICON_ASTRIP_LNG_45" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconLng45Blue = b
                    End If
                Catch ex As Exception
                    IconLng45Blue = Nothing
                End Try
            End If
            ' The four LNG blocks are independent. A bundle that holds only some of these IDs
            ' updates only the matching fields, and IconLng135Blue is touched only when this exact
            ' ID appears.
            If reader.GetResourceID(i) = "ICON_ASTRIP_LNG_135" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconLng135Blue = b
                    End If
                Catch ex As Exception
                    IconLng135Blue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ASTRIP_HORZ" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconAstripHorzBlue = b
                    End If
                Catch ex As Exception
                    IconAstripHorzBlue = Nothing
                End Try
            End If
            ' Equality rather than a prefix match keeps the ICON_ASTRIP_VERT_DOUBLE entry out of
            ' this block, so IconAstripVertBlue is filled only by an entry named exactly
            ' ICON_ASTRIP_VERT.
            If reader.GetResourceID(i) = "ICON_ASTRIP_VERT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconAstripVertBlue = b
                    End If
                Catch ex As Exception
                    IconAstripVertBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ASTRIP_45" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconAstrip45Blue = b
                    End If
                Catch ex As Exception
                    IconAstrip45Blue = Nothing
                End Try
            End If
            ' This is the last of the 17 airstrip blocks; ICON_ASTRIP_135 feeds IconAstrip135Blue
            ' while ICON_ASTRIP_LNG_135 feeds IconLng135Blue.
            If reader.GetResourceID(i) = "ICON_ASTRIP_135" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconAstrip135Blue = b
                    End If
                Catch ex As Exception
                    IconAstrip135Blue = Nothing
                End Try
            End If
            ' From here on the IDs cover non-airstrip icons; each still follows the same pattern
            ' of bitmap check, key color and Nothing on failure.
            If reader.GetResourceID(i) = "ICON_SAM" Then
                ' ICON_SAM fills IconSamSiteBlue, so the field and its ID cannot be matched by
                ' searching for the same text.
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconSamSiteBlue = b
                    End If
                Catch ex As Exception
                    IconSamSiteBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_RADAR" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconRadarBlue = b
                    End If
                Catch ex As Exception
                    IconRadarBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ARMYBASE" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconArmyBaseBlue = b
                    End If
                Catch ex As Exception
                    IconArmyBaseBlue = Nothing
                End Try
            End If
            ' ICON_FIXARTIL fills IconFixedArtBlue; further down, ICON_SPARTIL fills IconSpArtBlue
            ' and ICON_TOWEDART fills IconTowedArtBlue. Each of the three is a separate ID with
            ' its own field.
            If reader.GetResourceID(i) = "ICON_FIXARTIL" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconFixedArtBlue = b
                    End If
                Catch ex As Exception
                    IconFixedArtBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_NUCLEAR" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconNuclearBlue = b
                    End If
                Catch ex As Exception
                    IconNuclearBlue = Nothing
                End Try
            End If
            ' The ID tests sit outside the Try blocks, so an exception from any of them leaves a
            ' mix. Fields filled from earlier entries keep their new bitmaps, while fields whose
            ' entries come later keep their old values.
            If reader.GetResourceID(i) = "ICON_INDUSTRY" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconIndustryBlue = b
                    End If
                Catch ex As Exception
                    IconIndustryBlue = Nothing
                End Try
            End If
            ' The two bridge IDs differ only in their last part, and each fills its own field:
            ' ICON_BRIDGE_HORZ here and ICON_BRIDGE_VERT in the next block.
            If reader.GetResourceID(i) = "ICON_BRIDGE_HORZ" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconBridgeHorzBlue = b
                    End If
                Catch ex As Exception
                    IconBridgeHorzBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_BRIDGE_VERT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconBridgeVertBlue = b
                    End If
                Catch ex As Exception
                    IconBridgeVertBlue = Nothing
                End Try
            End If
            ' The entry named ICON_COM_CONTRL fills IconCCCBlue.
            If reader.GetResourceID(i) = "ICON_COM_CONTRL" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconCCCBlue = b
                    End If
                Catch ex As Exception
                    IconCCCBlue = Nothing
                End Try
            End If
            ' ICON_DEPO fills IconDepotBlue. The ID is spelled without the final t, so it must be
            ' written exactly as here.
            If reader.GetResourceID(i) = "ICON_DEPO" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconDepotBlue = b
                    End If
                Catch ex As Exception
                    IconDepotBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_PORT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconPortBlue = b
                    End If
                Catch ex As Exception
                    IconPortBlue = Nothing
                End Try
            End If
            ' Worked example over three entries: entry 0 is ICON_CITY as a bitmap, entry 1 is
            ' ICON_TOWN of another type, and entry 2 is ICON_VILLAGE whose extraction throws.
            ' After the loop, IconCityBlue holds a new keyed bitmap, IconTownBlue keeps its
            ' earlier value and IconVillageBlue is Nothing.
            If reader.GetResourceID(i) = "ICON_CITY" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconCityBlue = b
                    End If
                Catch ex As Exception
                    IconCityBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_TOWN" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconTownBlue = b
                    End If
                Catch ex As Exception
                    IconTownBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_VILLAGE" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconVillageBlue = b
                    End If
                Catch ex As Exception
                    IconVillageBlue = Nothing
                End Try
            End If
            ' The entry named ICON_GEOPOINT fills IconIntersectionBlue.
            If reader.GetResourceID(i) = "ICON_GEOPOINT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconIntersectionBlue = b
                    End If
                Catch ex As Exception
                    IconIntersectionBlue = Nothing
                End Try
            End If
            ' ICON_NAVBEACON fills IconNavBeaconBlue with the same steps. Like every block, it is
            ' reached for each entry whatever the earlier blocks did with that entry.
            If reader.GetResourceID(i) = "ICON_NAVBEACON" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconNavBeaconBlue = b
                    End If
                Catch ex As Exception
                    IconNavBeaconBlue = Nothing
                End Try
            End If
            ' The entry named ICON_FIXED_WING fills IconSquadronBlue.
            If reader.GetResourceID(i) = "ICON_FIXED_WING" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconSquadronBlue = b
                    End If
                Catch ex As Exception
                    IconSquadronBlue = Nothing
                End Try
            End If
            ' The entry named ICON_AIRDEFENSE fills IconAirDefenceBlue; the ID and field use
            ' different spellings.
            If reader.GetResourceID(i) = "ICON_AIRDEFENSE" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconAirDefenceBlue = b
                    End If
                Catch ex As Exception
                    IconAirDefenceBlue = Nothing
                End Try
            End If
            ' ICON_AIRMOBINFANT fills IconAirMobileBlue, and ICON_MECINFANTRY further down fills
            ' IconMechInfantryBlue; neither field spells its ID in full.
            If reader.GetResourceID(i) = "ICON_AIRMOBINFANT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconAirMobileBlue = b
                    End If
                Catch ex As Exception
                    IconAirMobileBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ARMOR" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconArmorBlue = b
                    End If
                Catch ex As Exception
                    IconArmorBlue = Nothing
                End Try
            End If
            ' ICON_ARMCAV fills IconArmorCavBlue. This is a different field from IconArmorBlue,
            ' which only the exact ID ICON_ARMOR above fills.
            If reader.GetResourceID(i) = "ICON_ARMCAV" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconArmorCavBlue = b
                    End If
                Catch ex As Exception
                    IconArmorCavBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_ENGINEER" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconEngineerBlue = b
                    End If
                Catch ex As Exception
                    IconEngineerBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_HQ" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconHqBlue = b
                    End If
                Catch ex As Exception
                    IconHqBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_INFANTRY" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconInfantryBlue = b
                    End If
                Catch ex As Exception
                    IconInfantryBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_MECINFANTRY" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconMechInfantryBlue = b
                    End If
                Catch ex As Exception
                    IconMechInfantryBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_MULTIROCKET" Then
                id = i
                ' Each Try guards only its own entry. If MakeTransparent fails after extraction, b
                ' holds the unkeyed bitmap, but IconMultiRocketBlue is set to Nothing rather than
                ' to that bitmap.
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconMultiRocketBlue = b
                    End If
                Catch ex As Exception
                    IconMultiRocketBlue = Nothing
                End Try
            End If
            ' ICON_SURFACEMISS fills IconMissileBlue; the field name keeps only part of the ID.
            If reader.GetResourceID(i) = "ICON_SURFACEMISS" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconMissileBlue = b
                    End If
                Catch ex As Exception
                    IconMissileBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_SPARTIL" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconSpArtBlue = b
                    End If
                Catch ex As Exception
                    IconSpArtBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_TOWEDART" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconTowedArtBlue = b
                    End If
                Catch ex As Exception
                    IconTowedArtBlue = Nothing
                End Try
            End If
            ' The ship icons follow; a new icon is added by repeating a block with its exact
            ' bundle ID and its own field. A block added after this point still runs once per
            ' entry like every other block.
            If reader.GetResourceID(i) = "ICON_CARRIER" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconCarrierBlue = b
                    End If
                Catch ex As Exception
                    IconCarrierBlue = Nothing
                End Try
            End If
            ' Each block writes a form field rather than a local, so the loaded bitmaps outlive
            ' this call. They stay available to the form's other methods until a later load
            ' replaces or clears them.
            If reader.GetResourceID(i) = "ICON_CRUISER" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconCruiserBlue = b
                    End If
                Catch ex As Exception
                    IconCruiserBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_DESTROYER" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconDestroyerBlue = b
                    End If
                Catch ex As Exception
                    IconDestroyerBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_FRIGATE" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconFrigateBlue = b
                    End If
                Catch ex As Exception
                    IconFrigateBlue = Nothing
                End Try
            End If
            If reader.GetResourceID(i) = "ICON_PTBOAT" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconPtBoatBlue = b
                    End If
                Catch ex As Exception
                    IconPtBoatBlue = Nothing
                End Try
            End If
            ' ICON_SUPPLYSHIP fills IconSupplyBlue, and ICON_PTBOAT in the block above fills
            ' IconPtBoatBlue.
            If reader.GetResourceID(i) = "ICON_SUPPLYSHIP" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconSupplyBlue = b
                    End If
                Catch ex As Exception
                    IconSupplyBlue = Nothing
                End Try
            End If
            ' This is the last test for an entry, after which the loop moves on. After the final
            ' entry the method ends: fields whose IDs were absent keep their earlier values,
            ' matched bitmap entries hold new keyed bitmaps, and fields whose extraction failed
            ' are Nothing.
            If reader.GetResourceID(i) = "ICON_TANKER" Then
                id = i
                Try
                    If reader.GetResourceType(id) = F4ResourceType.BITMAP_RESOURCE Then
                        b = reader.GetImageResource(id)
                        Dim TransparentColor As Color = Drawing.Color.FromArgb(0, 248, 0, 248)
                        b.MakeTransparent(TransparentColor)
                        IconTankerBlue = b
                    End If
                Catch ex As Exception
                    IconTankerBlue = Nothing
                End Try
            End If
        Next
    End Sub
#End Region

End Class
