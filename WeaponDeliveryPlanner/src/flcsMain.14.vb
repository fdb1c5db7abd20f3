' Loads the gray set of map icon bitmaps for the flcsMain form from a grydark.idx resource bundle.
' LoadIconGray first checks that the form is loaded and that an art directory is known. It then
' paints the shared FlagBlank bitmap white and finds the bundle under the art directory, falling
' back to the Falcon data directory. It walks every resource in the bundle through
' F4ResourceBundleReader. When a resource ID matches one of the expected icon names and its type
' equals 100, it keys out one color and stores the bitmap in the matching Icon...Gray field that
' other form code reads. A failure on one icon sets only that field to Nothing, and the scan
' continues.
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports System.IO
Imports WeaponDeliveryPlanner.ContourTrace
Imports BMSUtils.BMSUtils
Imports BMSUtils.BMSUtils.Resources
Imports BMSUtils.BMSUtils.Canvas
Imports BMSUtils.BMSUtils.Layers
Imports BMSUtils.BMSUtils.Memory
Imports BMSUtils.BMSUtils.Memory.Airframes
Imports BMSUtils.BMSUtils.Memory.Weapons
Imports BMSUtils.BMSUtils.Memory.Tacan
Imports BMSUtils.BMSUtils.Memory.Emitters
Imports BMSUtils.BMSUtils.Memory.Flights
Imports BMSUtils.BMSUtils.Memory.V3Task
Imports BMSUtils.BMSUtils.Util

Partial Public Class flcsMain
    Inherits Form

    ''' <summary>
    ''' Fills the Icon...Gray fields from the gray resource bundle. It returns without touching any
    ''' icon field when blnLoaded is False, when artdir is Nothing, or when neither candidate bundle
    ''' path exists. A field whose resource ID is missing from the bundle keeps the value it had
    ''' before. A repeated call therefore only replaces icons it actually finds and never clears the
    ''' others.
    ''' </summary>
    Private Sub LoadIconGray()

        ' blnLoaded gates the whole method, so a call made before the form sets it does nothing at
        ' all, not even the FlagBlank reset below.
        If blnLoaded = False Then
            Return
        End If

        ' artdir is needed to build the primary bundle path, so without it the method stops before
        ' any drawing or file access.
        If IsNothing(artdir) Then
            Return
        End If

        Dim f As Bitmap
        Dim g As Graphics
        ' FlagBlank is drawn on in place, so it must already hold a Bitmap. Graphics.FromImage
        ' throws if it is Nothing or uses an indexed pixel format.
        g = Graphics.FromImage(FlagBlank)

        Using whiteBrush As New SolidBrush(Color.White)
            ' Paints a 53 by 31 area from the top-left corner white, and any part of FlagBlank
            ' beyond that size keeps its pixels. This runs before the bundle lookup, so FlagBlank
            ' is whitened even when the bundle file is later not found.
            g.FillRectangle(whiteBrush, New Rectangle(0, 0, 53, 31))
        End Using
        ' The Graphics was created outside a Using block, so this explicit Dispose is its only
        ' cleanup and releases its hold on FlagBlank.
        g.Dispose()

        f = Nothing

        ' Works on a local copy so the trailing separator can be added without changing the artdir
        ' field itself.
        Dim strArtdir As String = artdir
        ' Mid with a start equal to the length returns just the last character, so A shows whether
        ' the path already ends in a backslash.
        Dim A As String = Mid(strArtdir, strArtdir.Length, 1)
        ' Ensures exactly one separator before the relative part. For artdir "D:\art" the copy
        ' becomes "D:\art\", while "D:\art\" is left as is. Both give
        ' "D:\art\resource\grydark.idx" below.
        If A <> "\" Then
            strArtdir = strArtdir & "\"
        End If

        Dim inputfile As String = strArtdir & "resource\grydark.idx"

        ' The fallback joins strFalconDir with a fixed leading backslash and does no
        ' trailing-separator check. For example, "D:\Falcon" gives
        ' "D:\Falcon\data\art\resource\grydark.idx", while a value already ending in a backslash
        ' yields a doubled separator.
        If Not File.Exists(inputfile) Then
            inputfile = strFalconDir + "\data\art\resource\grydark.idx"
        End If

        ' If neither path exists, the method returns before any reader is created, leaving every
        ' icon field as it was.
        If Not File.Exists(inputfile) Then
            Return
        End If


        ' The bundle is loaded once from the chosen path, and every lookup below goes by index
        ' into this single reader.
        Dim f4Shr As New F4ResourceBundleReader
        f4Shr.Load(inputfile)

        ' The checks inside are separate If blocks, not ElseIf, so each resource index is compared
        ' with every icon ID and GetResourceID(i) runs once per check. When two resources share an
        ' ID, both match in bundle order, and the later one decides the field's final value.
        For i = 0 To f4Shr.NumResources - 1

            ' Each block follows the same pattern. It reads the type, and only when that equals
            ' 100 does it fetch the bitmap, key out one color and store it. Any other type leaves
            ' the field untouched, while any exception from the reader or from MakeTransparent
            ' sets the field to Nothing.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_VERT_DOUBLE" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    ' The type test guards GetImageResource, so a matching ID whose type is not
                    ' 100 is skipped without changing IconVertDblGray.
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        ' Pixels of exactly this color become transparent, so whatever is drawn
                        ' beneath shows through around the icon. Every block in this method keys
                        ' out the same color.
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        ' MakeTransparent changes tmp in place before it is stored, so the field
                        ' never holds the bitmap with its key color still opaque.
                        tmp.MakeTransparent(c)
                        ' The field now refers to this bitmap, and any bitmap it held before is
                        ' simply replaced.
                        IconVertDblGray = tmp
                    End If
                Catch ex As Exception
                    ' Clearing the field on failure leaves Nothing rather than an older icon. The
                    ' exception is swallowed here, so the loop still reaches the remaining
                    ' resources and IDs.
                    IconVertDblGray = Nothing
                End Try
            End If
            ' Because every block runs for every index, the order of these blocks does not matter.
            ' Only the order of resources in the bundle matters, and only when an ID repeats.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_SUNCHON" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconSunchonGray = tmp
                    End If
                Catch ex As Exception
                    IconSunchonGray = Nothing
                End Try
            End If
            ' Worked case: if index 7 has the ID ICON_ASTRIP_PANGHYON and type 100, this block
            ' stores its bitmap in IconPanghyonGray. Every other comparison for index 7 is false,
            ' so no other field changes on that pass.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_PANGHYON" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconPanghyonGray = tmp
                    End If
                Catch ex As Exception
                    IconPanghyonGray = Nothing
                End Try
            End If
            ' With duplicates, a later resource of this ID whose type read throws sets
            ' IconOnchonGray to Nothing, even if an earlier index had already stored a valid
            ' bitmap.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_ONCHON" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconOnchonGray = tmp
                    End If
                Catch ex As Exception
                    IconOnchonGray = Nothing
                End Try
            End If
            ' A bundle without ICON_ASTRIP_TOKSAN never enters this block, so IconToksanGray keeps
            ' its earlier value, which is Nothing if nothing set it before.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_TOKSAN" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconToksanGray = tmp
                    End If
                Catch ex As Exception
                    IconToksanGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_KUNSAN" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconKunsanGray = tmp
                    End If
                Catch ex As Exception
                    IconKunsanGray = Nothing
                End Try
            End If
            ' The string compared is ICON_ASTRIP_KIMPOINT while the field is IconKimpoGray. Only
            ' the string decides which resource is loaded, so renaming the field changes nothing
            ' here, but editing the string does.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_KIMPOINT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconKimpoGray = tmp
                    End If
                Catch ex As Exception
                    IconKimpoGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_SEOUL" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconSeoulGray = tmp
                    End If
                Catch ex As Exception
                    IconSeoulGray = Nothing
                End Try
            End If
            ' Here too the ID and the field differ: the resource named ICON_ASTRIP_WANSAN fills
            ' IconWonsanGray, so code reading that field depends on this exact ID being in
            ' grydark.idx.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_WANSAN" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconWonsanGray = tmp
                    End If
                Catch ex As Exception
                    IconWonsanGray = Nothing
                End Try
            End If
            ' The ICON_ASTRIP_LNG_HORZ, LNG_VERT, LNG_45 and LNG_135 IDs each feed their own
            ' field, and a bundle missing one of them leaves only that one field unchanged.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_LNG_HORZ" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconLngHorzGray = tmp
                    End If
                Catch ex As Exception
                    IconLngHorzGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_LNG_VERT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconLngVertGray = tmp
                    End If
                Catch ex As Exception
                    IconLngVertGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_LNG_45" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconLng45Gray = tmp
                    End If
                Catch ex As Exception
                    IconLng45Gray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_LNG_135" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconLng135Gray = tmp
                    End If
                Catch ex As Exception
                    IconLng135Gray = Nothing
                End Try
            End If
            ' The = comparison matches whole strings, not prefixes. ICON_ASTRIP_HORZ therefore
            ' does not also catch ICON_ASTRIP_LNG_HORZ, and each ID fills only its own field.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_HORZ" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconAstripHorzGray = tmp
                    End If
                Catch ex As Exception
                    IconAstripHorzGray = Nothing
                End Try
            End If
            ' Likewise ICON_ASTRIP_VERT and ICON_ASTRIP_VERT_DOUBLE are distinct IDs. A resource
            ' of either one fills only its own field, never both.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_VERT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconAstripVertGray = tmp
                    End If
                Catch ex As Exception
                    IconAstripVertGray = Nothing
                End Try
            End If
            ' The 45 and 135 airstrip IDs sit next to their LNG_45 and LNG_135 counterparts, but
            ' only an exact string match links a resource to IconAstrip45Gray or
            ' IconAstrip135Gray.
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_45" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconAstrip45Gray = tmp
                    End If
                Catch ex As Exception
                    IconAstrip45Gray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ASTRIP_135" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconAstrip135Gray = tmp
                    End If
                Catch ex As Exception
                    IconAstrip135Gray = Nothing
                End Try
            End If
            'Sam logo 'market
            If f4Shr.GetResourceID(i) = "ICON_SAM" Then
                ' From ICON_SAM on, the IDs are not airstrip icons. They use the same type test,
                ' key color and Nothing fallback, writing into IconSamSiteGray and the fields that
                ' follow.
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconSamSiteGray = tmp
                    End If
                Catch ex As Exception
                    IconSamSiteGray = Nothing
                End Try
            End If
            'Radar logo 'market
            If f4Shr.GetResourceID(i) = "ICON_RADAR" Then
                ' An exception for ICON_RADAR clears only IconRadarGray, so the SAM icon stored
                ' from another index stays valid.
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconRadarGray = tmp
                    End If
                Catch ex As Exception
                    IconRadarGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ARMYBASE" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconArmyBaseGray = tmp
                    End If
                Catch ex As Exception
                    IconArmyBaseGray = Nothing
                End Try
            End If
            ' ICON_FIXARTIL fills IconFixedArtGray. Like every block here, the mapping is fixed in
            ' code, so a new icon needs its own block and field.
            If f4Shr.GetResourceID(i) = "ICON_FIXARTIL" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconFixedArtGray = tmp
                    End If
                Catch ex As Exception
                    IconFixedArtGray = Nothing
                End Try
            End If

            ' A resource with the type 100 check failing leaves IconNuclearGray exactly as it was,
            ' whereas a thrown error clears it.
            If f4Shr.GetResourceID(i) = "ICON_NUCLEAR" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconNuclearGray = tmp
                    End If
                Catch ex As Exception
                    IconNuclearGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_INDUSTRY" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconIndustryGray = tmp
                    End If
                Catch ex As Exception
                    IconIndustryGray = Nothing
                End Try
            End If
            ' The horizontal and vertical bridge IDs are matched separately, so a bundle holding
            ' only one of them fills only one of the two fields.
            If f4Shr.GetResourceID(i) = "ICON_BRIDGE_HORZ" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconBridgeHorzGray = tmp
                    End If
                Catch ex As Exception
                    IconBridgeHorzGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_BRIDGE_VERT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconBridgeVertGray = tmp
                    End If
                Catch ex As Exception
                    IconBridgeVertGray = Nothing
                End Try
            End If
            ' ICON_COM_CONTRL fills IconCCCGray. The mapping rests only on this exact string,
            ' whatever the field is called.
            If f4Shr.GetResourceID(i) = "ICON_COM_CONTRL" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconCCCGray = tmp
                    End If
                Catch ex As Exception
                    IconCCCGray = Nothing
                End Try
            End If
            ' The ID string here is ICON_DEPO, without a trailing T, and it must match the bundle
            ' entry exactly for IconDepotGray to be filled.
            If f4Shr.GetResourceID(i) = "ICON_DEPO" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconDepotGray = tmp
                    End If
                Catch ex As Exception
                    IconDepotGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_PORT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconPortGray = tmp
                    End If
                Catch ex As Exception
                    IconPortGray = Nothing
                End Try
            End If
            ' The city, town and village IDs are three separate matches. Each keeps or replaces
            ' its own field regardless of the other two.
            If f4Shr.GetResourceID(i) = "ICON_CITY" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconCityGray = tmp
                    End If
                Catch ex As Exception
                    IconCityGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_TOWN" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconTownGray = tmp
                    End If
                Catch ex As Exception
                    IconTownGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_VILLAGE" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconVillageGray = tmp
                    End If
                Catch ex As Exception
                    IconVillageGray = Nothing
                End Try
            End If
            ' ICON_GEOPOINT fills IconIntersectionGray. Code that reads that field depends on a
            ' resource with this exact ID being present.
            If f4Shr.GetResourceID(i) = "ICON_GEOPOINT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconIntersectionGray = tmp
                    End If
                Catch ex As Exception
                    IconIntersectionGray = Nothing
                End Try
            End If
            ' If this block's read fails, IconNavBeaconGray becomes Nothing, and any drawing code
            ' reading it must handle that value.
            If f4Shr.GetResourceID(i) = "ICON_NAVBEACON" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconNavBeaconGray = tmp
                    End If
                Catch ex As Exception
                    IconNavBeaconGray = Nothing
                End Try
            End If
            ' ICON_FIXED_WING fills IconSquadronGray. As elsewhere, only the quoted ID decides
            ' which resource lands in the field.
            If f4Shr.GetResourceID(i) = "ICON_FIXED_WING" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconSquadronGray = tmp
                    End If
                Catch ex As Exception
                    IconSquadronGray = Nothing
                End Try
            End If

            ' ICON_AIRDEFENSE fills IconAirDefenceGray. The spellings differ, so a search by
            ' either word alone finds only one side of the mapping.
            If f4Shr.GetResourceID(i) = "ICON_AIRDEFENSE" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconAirDefenceGray = tmp
                    End If
                Catch ex As Exception
                    IconAirDefenceGray = Nothing
                End Try
            End If
            ' The ground unit IDs from here on use the same steps. Each keeps its own field, so a
            ' bad resource affects only the unit icon it belongs to.
            If f4Shr.GetResourceID(i) = "ICON_AIRMOBINFANT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconAirMobileGray = tmp
                    End If
                Catch ex As Exception
                    IconAirMobileGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ARMOR" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconArmorGray = tmp
                    End If
                Catch ex As Exception
                    IconArmorGray = Nothing
                End Try
            End If
            ' ICON_ARMCAV and ICON_ARMOR are different strings, so IconArmorCavGray and
            ' IconArmorGray are filled independently.
            If f4Shr.GetResourceID(i) = "ICON_ARMCAV" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconArmorCavGray = tmp
                    End If
                Catch ex As Exception
                    IconArmorCavGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_ENGINEER" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconEngineerGray = tmp
                    End If
                Catch ex As Exception
                    IconEngineerGray = Nothing
                End Try
            End If
            ' The short ID ICON_HQ must match in full. Longer IDs that merely start with it do not
            ' fill IconHqGray.
            If f4Shr.GetResourceID(i) = "ICON_HQ" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconHqGray = tmp
                    End If
                Catch ex As Exception
                    IconHqGray = Nothing
                End Try
            End If

            ' ICON_INFANTRY and ICON_MECINFANTRY are compared as whole strings, so each fills only
            ' its own infantry field.
            If f4Shr.GetResourceID(i) = "ICON_INFANTRY" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconInfantryGray = tmp
                    End If
                Catch ex As Exception
                    IconInfantryGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_MECINFANTRY" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconMechInfantryGray = tmp
                    End If
                Catch ex As Exception
                    IconMechInfantryGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_MULTIROCKET" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconMultiRocketGray = tmp
                    End If
                Catch ex As Exception
                    IconMultiRocketGray = Nothing
                End Try
            End If
            ' ICON_SURFACEMISS fills IconMissileGray. The mapping depends only on this exact
            ' string.
            If f4Shr.GetResourceID(i) = "ICON_SURFACEMISS" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconMissileGray = tmp
                    End If
                Catch ex As Exception
                    IconMissileGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_SPARTIL" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconSpArtGray = tmp
                    End If
                Catch ex As Exception
                    IconSpArtGray = Nothing
                End Try
            End If
            ' The SPARTIL and TOWEDART IDs feed IconSpArtGray and IconTowedArtGray respectively,
            ' each independent of ICON_FIXARTIL above.
            If f4Shr.GetResourceID(i) = "ICON_TOWEDART" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconTowedArtGray = tmp
                    End If
                Catch ex As Exception
                    IconTowedArtGray = Nothing
                End Try
            End If
            ' The naval IDs from here to the end follow the same steps, each writing its own
            ' field. A missing entry keeps the old value, and a failed read yields Nothing.
            If f4Shr.GetResourceID(i) = "ICON_CARRIER" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconCarrierGray = tmp
                    End If
                Catch ex As Exception
                    IconCarrierGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_CRUISER" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconCruiserGray = tmp
                    End If
                Catch ex As Exception
                    IconCruiserGray = Nothing
                End Try
            End If
            ' For a bundle listing ICON_DESTROYER twice, both entries with type 100 are stored in
            ' turn, and IconDestroyerGray ends up with the later one.
            If f4Shr.GetResourceID(i) = "ICON_DESTROYER" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconDestroyerGray = tmp
                    End If
                Catch ex As Exception
                    IconDestroyerGray = Nothing
                End Try
            End If
            If f4Shr.GetResourceID(i) = "ICON_FRIGATE" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconFrigateGray = tmp
                    End If
                Catch ex As Exception
                    IconFrigateGray = Nothing
                End Try
            End If
            ' ICON_PTBOAT fills IconPtBoatGray. Its absence from the bundle leaves that field
            ' unchanged.
            If f4Shr.GetResourceID(i) = "ICON_PTBOAT" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconPtBoatGray = tmp
                    End If
                Catch ex As Exception
                    IconPtBoatGray = Nothing
                End Try
            End If
            ' ICON_SUPPLYSHIP fills IconSupplyGray, which differs from the ID's wording. Only the
            ' quoted string decides the match.
            If f4Shr.GetResourceID(i) = "ICON_SUPPLYSHIP" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconSupplyGray = tmp
                    End If
                Catch ex As Exception
                    IconSupplyGray = Nothing
                End Try
            End If
            ' This is the last ID tested for each index. After it the loop moves to the next
            ' resource until all NumResources entries have been checked.
            If f4Shr.GetResourceID(i) = "ICON_TANKER" Then
                Dim idx As Integer = i
                Try
                    Dim t As F4ResourceType = f4Shr.GetResourceType(idx)
                    If t = 100 Then
                        Dim tmp As Bitmap = f4Shr.GetImageResource(idx)
                        Dim c As Color = Color.FromArgb(0, 248, 0, 248)
                        tmp.MakeTransparent(c)
                        IconTankerGray = tmp
                    End If
                Catch ex As Exception
                    IconTankerGray = Nothing
                End Try
            End If
        Next

    End Sub

End Class
