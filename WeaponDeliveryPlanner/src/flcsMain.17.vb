Option Explicit On
Option Strict On

Imports System.IO
Imports BMSUtils.BMSUtils.Resources

Partial Public Class flcsMain
    Inherits Form


    ''' <summary>
    ''' Loads the red-side map symbols from reddark.idx into the Icon...Red fields and makes their
    ''' 248,0,248 background transparent. It returns without touching any icon field when blnLoaded
    ''' is False, when artdir is Nothing, or when the bundle exists in neither place it looks. A
    ''' field is written only when its exact resource ID is found and the resource is an image. An
    ''' ID absent from the bundle leaves that field with its earlier value. An exception while
    ''' reading or keying that image sets the field to Nothing.
    ''' </summary>
    Private Sub LoadIconRed()

        ' Icons are loaded only once blnLoaded is True. A call made earlier does nothing and
        ' raises no error.
        If blnLoaded = False Then Exit Sub

        ' Only Nothing is screened here. An empty artdir reaches Mid$ below with a start position
        ' of 0, and Mid$ requires a start of at least 1.
        If IsNothing(artdir) = True Then Exit Sub
        ' FlagBlank is painted before any of the file checks, so it is whitened even when the
        ' method later exits for want of a bundle. The 53 by 31 rectangle starts at the origin,
        ' and any pixels of FlagBlank outside it keep their previous contents.
        Using g As Graphics = Graphics.FromImage(FlagBlank)
            ' The brush and the Graphics object each have their own Using block, so both are
            ' released even when FillRectangle throws. Graphics.FromImage on the line above throws
            ' for a FlagBlank that is Nothing or has an indexed pixel format. Nothing here catches
            ' that, so such a FlagBlank ends the method before any path is built or any icon field
            ' is touched.
            Using brWhite As New SolidBrush(Color.White)
                ' GDI+ clips the fill to the bitmap's bounds. A FlagBlank smaller than 53 by 31
                ' gets only its own pixels whitened and raises no error for the part of the
                ' rectangle past its edge.
                g.FillRectangle(brWhite, New Rectangle(0, 0, 53, 31))
            End Using
        End Using

        ' tmpIcon is shared by every block. Only the field assigned in the matching block keeps a
        ' reference to each loaded bitmap.
        Dim tmpIcon As Bitmap = Nothing
        ' Strings are immutable, so the separator appended below changes only this local. artdir
        ' itself is not changed, and the next call sees the same value.
        Dim strPath As String = artdir
        ' The last character decides whether a separator is added, so the path gets exactly one.
        ' "art" becomes "art\", then "art\resource\reddark.idx". "art\" is left as it is.
        Dim strCh As String = Mid$(strPath, strPath.Length, 1)
        ' Only a backslash counts as a separator here. A path ending in a forward slash such as
        ' "art/" becomes "art/\" and then "art/\resource\reddark.idx".
        If strCh <> "\" Then strPath = strPath & "\"
        ' The subfolder and bundle name are fixed. A relative artdir gives a relative strFile,
        ' which File.Exists and Load resolve against the process's current directory rather than
        ' the program's folder.
        Dim strFile As String = strPath & "resource\reddark.idx"
        ' File.Exists returns False instead of throwing for a missing file, a malformed path or a
        ' path the process may not read, so each of these cases falls through to the fallback. For
        ' example, if "art\resource\reddark.idx" is absent and strFalconDir is "game", the second
        ' try is "game\data\art\resource\reddark.idx".
        If File.Exists(strFile) = False Then
            ' Fallback under strFalconDir. A backslash is always put in front of "data", so
            ' strFalconDir is expected to have no trailing separator.
            strFile = strFalconDir & "\data\art\resource\reddark.idx"
        End If

        ' When neither file exists, every icon field keeps its previous value.
        If File.Exists(strFile) = False Then Exit Sub

        ' A new reader is created on each call and is referenced only by this local, so nothing
        ' from the bundle of an earlier call carries over into this one.
        Dim resBundle As New F4ResourceBundleReader()
        ' Load runs outside every Try in this method, so anything it throws leaves the method
        ' before any icon is assigned.
        resBundle.Load(strFile)

        ' The For loop reads NumResources once, when it starts. A count of 0, or anything below
        ' it, runs the body zero times, and every icon field keeps its previous value even though
        ' FlagBlank was already whitened.
        Dim i As Integer

        ' idxDR is always set to i just before use, so it carries nothing from one resource to the
        ' next.
        Dim idxDR As Integer
        ' One pass over every resource by position. The checks below are separate If blocks rather
        ' than ElseIf, so each ID is compared against every name. The names are all distinct, so
        ' at most one block acts per resource. If the bundle held the same ID twice, the later
        ' entry is the one left in the field.
        For i = 0 To resBundle.NumResources - 1
            ' Each block has its own Try, so a bad image sets only its own field to Nothing and
            ' the loop goes on to the remaining resources. A new icon follows the same steps:
            ' exact ID, IMAGE check, key out 248,0,248, assign.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_VERT_DOUBLE" Then
                ' The If tests call GetResourceID outside every Try. An exception from that call
                ' therefore leaves the whole method. Fields filled at earlier positions keep their
                ' new bitmaps, and all the others keep the values they had before the call.
                idxDR = i
                ' The Try covers four steps: the type lookup, the image fetch, the keying and the
                ' assignment. A failure at any of them lands in the Catch below and nowhere else.
                Try
                    ' The type is read at the same position whose ID just matched, so the ID and
                    ' the type always describe one resource.
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    ' A resource with this ID but another type is skipped without clearing the
                    ' field, so an image from an earlier call stays in place.
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        ' If GetImageResource returns Nothing, the MakeTransparent call below
                        ' raises NullReferenceException. The Catch then sets the field to Nothing,
                        ' so a missing image and a broken image end in the same state.
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        ' MakeTransparent keys on this one colour. Only pixels of exactly red 248,
                        ' green 0, blue 248 become transparent, so a 255,0,255 background or a
                        ' near-magenta edge pixel stays opaque.
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        ' The bitmap is keyed in place before it is stored, so the field never
                        ' holds the unkeyed image.
                        tmpIcon.MakeTransparent(c)
                        ' If MakeTransparent throws, tmpIcon still refers to the unkeyed bitmap,
                        ' but the assignment here is skipped. The Catch then writes Nothing to the
                        ' field.
                        IconVertDblRed = tmpIcon
                    End If
                Catch ex As Exception
                    ' After a failure here the field is Nothing, not the earlier image, so drawing
                    ' code has to allow for Nothing in any of these fields.
                    IconVertDblRed = Nothing
                End Try
            End If
            ' The loop walks the bundle's resources, not these blocks, so fields are filled in the
            ' order their IDs appear in the bundle. If ICON_ASTRIP_SUNCHON sits at position 0 and
            ' ICON_ASTRIP_VERT_DOUBLE at position 5, IconSunchonRed is written first, even though
            ' its block comes second.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_SUNCHON" Then
                ' Inside each block idxDR equals i. Every reader call in the block uses idxDR,
                ' while the ID test on the If line uses i.
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    ' Both sides go through CInt, so the test compares the enum's underlying
                    ' numbers. A resource whose type number differs from IMAGE is left alone.
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconSunchonRed = tmpIcon
                    End If
                Catch ex As Exception
                    ' Nothing written here is final for this pass. A later resource in the same
                    ' bundle with this ID that loads cleanly would still fill IconSunchonRed,
                    ' because the loop keeps going.
                    IconSunchonRed = Nothing
                End Try
            End If
            ' The body holds 53 ID tests, and each one calls GetResourceID whether or not an
            ' earlier test already matched. A bundle of 200 resources therefore makes 10,600
            ' GetResourceID calls in one pass.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_PANGHYON" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' Each successful block stores the bitmap tmpIcon holds at that moment.
                        ' The next successful block points tmpIcon at another bitmap, so two
                        ' fields share one instance only if GetImageResource itself returns the
                        ' same object twice.
                        IconPanghyonRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconPanghyonRed = Nothing
                End Try
            End If
            ' In VB string comparison, an ID returned as Nothing compares as an empty string. Such
            ' an ID matches none of these tests and raises nothing.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_ONCHON" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        ' If GetImageResource throws here, tmpIcon keeps the bitmap from whichever
                        ' block last succeeded. IconOnchonRed is still set to Nothing and never
                        ' receives that leftover.
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconOnchonRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconOnchonRed = Nothing
                End Try
            End If
            ' String equality here follows Option Compare, which this file does not set. Under
            ' Binary, an ID that differs only in case, such as icon_astrip_toksan, matches no
            ' block.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_TOKSAN" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' MakeTransparent alters the bitmap object in place and returns nothing.
                        ' That is why the reference already in tmpIcon is the one stored.
                        IconToksanRed = tmpIcon
                    End If
                Catch ex As Exception
                    ' Catch Exception takes every exception type, including the
                    ' OutOfMemoryException that GDI+ raises for some image errors.
                    IconToksanRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_KUNSAN" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconKunsanRed = tmpIcon
                    End If
                Catch ex As Exception
                    ' The exception object is never read. After the Catch, a field left as Nothing
                    ' is the only sign that this resource failed.
                    IconKunsanRed = Nothing
                End Try
            End If

            ' ICON_ASTRIP_KIMPOINT is stored in IconKimpoRed. The ID and field names differ here.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_KIMPOINT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconKimpoRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconKimpoRed = Nothing
                End Try
            End If

            ' Every airstrip ID from the top of the loop to ICON_ASTRIP_135 begins with
            ' ICON_ASTRIP_. No test looks at that prefix on its own, so each airstrip symbol needs
            ' its own exact entry.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_SEOUL" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconSeoulRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconSeoulRed = Nothing
                End Try
            End If

            ' The ID reads WANSAN while the field reads Wonsan, so a search for one spelling will
            ' not find the other.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_WANSAN" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconWonsanRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconWonsanRed = Nothing
                End Try
            End If
            ' The LNG IDs keep ASTRIP in the resource name, but their fields drop it.
            ' ICON_ASTRIP_LNG_HORZ goes to IconLngHorzRed, while ICON_ASTRIP_HORZ further down
            ' goes to IconAstripHorzRed.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_LNG_HORZ" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconLngHorzRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconLngHorzRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_LNG_VERT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconLngVertRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconLngVertRed = Nothing
                End Try
            End If

            ' ICON_ASTRIP_LNG_45 and ICON_ASTRIP_45 differ only by the LNG_ part. Exact matching
            ' keeps them apart, in IconLng45Red and IconAstrip45Red. The same holds for the two
            ' 135 IDs and their fields.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_LNG_45" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconLng45Red = tmpIcon
                    End If
                Catch ex As Exception
                    IconLng45Red = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_LNG_135" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconLng135Red = tmpIcon
                    End If
                Catch ex As Exception
                    IconLng135Red = Nothing
                End Try
            End If
            ' IDs are compared for exact equality, so this does not also match
            ' ICON_ASTRIP_LNG_HORZ or any other ID that merely contains this text.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_HORZ" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconAstripHorzRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconAstripHorzRed = Nothing
                End Try
            End If

            ' Exact equality again keeps this apart from ICON_ASTRIP_VERT_DOUBLE, which fills
            ' IconVertDblRed at the top of the loop.
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_VERT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconAstripVertRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconAstripVertRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_45" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconAstrip45Red = tmpIcon
                    End If
                Catch ex As Exception
                    IconAstrip45Red = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ASTRIP_135" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconAstrip135Red = tmpIcon
                    End If
                Catch ex As Exception
                    IconAstrip135Red = Nothing
                End Try
            End If

            ' ICON_SAM and ICON_AIRDEFENSE further down are separate resources filling separate
            ' fields, IconSamSiteRed and IconAirDefenceRed.
            If resBundle.GetResourceID(i) = "ICON_SAM" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconSamSiteRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconSamSiteRed = Nothing
                End Try
            End If
            ' From ICON_SAM onward the IDs carry no ICON_ASTRIP_ prefix. The matching rule and the
            ' four steps in each block stay the same.
            If resBundle.GetResourceID(i) = "ICON_RADAR" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconRadarRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconRadarRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ARMYBASE" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconArmyBaseRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconArmyBaseRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_FIXARTIL" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_FIXARTIL is stored in IconFixedArtRed. The ID and the field
                        ' abbreviate differently, so search by the ID string when following a
                        ' symbol from the bundle to its field.
                        IconFixedArtRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconFixedArtRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_NUCLEAR" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconNuclearRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconNuclearRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_INDUSTRY" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconIndustryRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconIndustryRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_BRIDGE_HORZ" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_BRIDGE_HORZ and ICON_BRIDGE_VERT fill only IconBridgeHorzRed and
                        ' IconBridgeVertRed. Exact matching keeps them apart from the
                        ' ICON_ASTRIP_HORZ and ICON_ASTRIP_VERT tests earlier in the loop.
                        IconBridgeHorzRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconBridgeHorzRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_BRIDGE_VERT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconBridgeVertRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconBridgeVertRed = Nothing
                End Try
            End If
            ' ICON_COM_CONTRL is stored in IconCCCRed.
            If resBundle.GetResourceID(i) = "ICON_COM_CONTRL" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconCCCRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconCCCRed = Nothing
                End Try
            End If
            ' ICON_DEPO is stored in IconDepotRed.
            If resBundle.GetResourceID(i) = "ICON_DEPO" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconDepotRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconDepotRed = Nothing
                End Try
            End If

            ' Fields whose IDs a bundle lacks keep their old values. A second call that finds a
            ' different bundle can therefore leave a mix. Fields whose IDs the new bundle holds
            ' get its bitmaps, and the rest keep bitmaps from the earlier bundle.
            If resBundle.GetResourceID(i) = "ICON_PORT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconPortRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconPortRed = Nothing
                End Try
            End If

            If resBundle.GetResourceID(i) = "ICON_CITY" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconCityRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconCityRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_TOWN" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconTownRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconTownRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_VILLAGE" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconVillageRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconVillageRed = Nothing
                End Try
            End If

            ' ICON_GEOPOINT is stored in IconIntersectionRed.
            If resBundle.GetResourceID(i) = "ICON_GEOPOINT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconIntersectionRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconIntersectionRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_NAVBEACON" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconNavBeaconRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconNavBeaconRed = Nothing
                End Try
            End If

            ' ICON_FIXED_WING is stored in IconSquadronRed.
            If resBundle.GetResourceID(i) = "ICON_FIXED_WING" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconSquadronRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconSquadronRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_AIRDEFENSE" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' The ID spells AIRDEFENSE with an S, while the field spells
                        ' IconAirDefenceRed with a C.
                        IconAirDefenceRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconAirDefenceRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_AIRMOBINFANT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_AIRMOBINFANT is stored in IconAirMobileRed.
                        IconAirMobileRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconAirMobileRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ARMOR" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconArmorRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconArmorRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ARMCAV" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_ARMCAV is stored in IconArmorCavRed.
                        IconArmorCavRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconArmorCavRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_ENGINEER" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconEngineerRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconEngineerRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_HQ" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' The test needs the whole string to match. An ID such as ICON_HQ followed
                        ' by any further characters would not fill IconHqRed.
                        IconHqRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconHqRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_INFANTRY" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconInfantryRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconInfantryRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_MECINFANTRY" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_MECINFANTRY is stored in IconMechInfantryRed, so the ID has MEC
                        ' where the field has Mech.
                        IconMechInfantryRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconMechInfantryRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_MULTIROCKET" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconMultiRocketRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconMultiRocketRed = Nothing
                End Try
            End If
            ' ICON_SURFACEMISS is stored in IconMissileRed.
            If resBundle.GetResourceID(i) = "ICON_SURFACEMISS" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconMissileRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconMissileRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_SPARTIL" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_SPARTIL is stored in IconSpArtRed.
                        IconSpArtRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconSpArtRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_TOWEDART" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconTowedArtRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconTowedArtRed = Nothing
                End Try
            End If

            ' The naval IDs from ICON_CARRIER to ICON_TANKER are the last seven of the 53 tests. A
            ' resource that matches none of the 53 passes through every test and changes nothing.
            If resBundle.GetResourceID(i) = "ICON_CARRIER" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconCarrierRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconCarrierRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_CRUISER" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconCruiserRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconCruiserRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_DESTROYER" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconDestroyerRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconDestroyerRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_FRIGATE" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconFrigateRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconFrigateRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_PTBOAT" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        IconPtBoatRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconPtBoatRed = Nothing
                End Try

            End If
            If resBundle.GetResourceID(i) = "ICON_SUPPLYSHIP" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' ICON_SUPPLYSHIP is stored in IconSupplyRed, so the field name drops the
                        ' ship part of the ID.
                        IconSupplyRed = tmpIcon
                    End If
                Catch ex As Exception
                    IconSupplyRed = Nothing
                End Try
            End If
            If resBundle.GetResourceID(i) = "ICON_TANKER" Then
                idxDR = i
                Try
                    Dim ty As F4ResourceType = resBundle.GetResourceType(idxDR)
                    If CInt(ty) = CInt(F4ResourceType.IMAGE) Then
                        tmpIcon = resBundle.GetImageResource(idxDR)
                        Dim c = Color.FromArgb(0, 248, 0, 248)
                        tmpIcon.MakeTransparent(c)
                        ' After the last successful block, tmpIcon and one field refer to the same
                        ' bitmap. tmpIcon goes out of scope when the method ends, and the field
                        ' keeps its reference.
                        IconTankerRed = tmpIcon
                    End If
                Catch ex As Exception
                    ' The method returns no count or status. A caller can tell which icons loaded
                    ' only by checking each field for Nothing, and a field loaded on an earlier
                    ' call looks the same as one loaded on this call.
                    IconTankerRed = Nothing
                End Try
            End If

        Next i

    End Sub

End Class
