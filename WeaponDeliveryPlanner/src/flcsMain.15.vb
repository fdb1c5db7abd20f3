Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml.Serialization

Imports WeaponDeliveryPlanner.Common
Imports WeaponDeliveryPlanner.MissionConstants
Imports WeaponDeliveryPlanner.Constants
Imports WeaponDeliveryPlanner.GlobalVariables
Imports WeaponDeliveryPlanner.RadarTypes
Imports WeaponDeliveryPlanner.ObjectiveTypes
Imports WeaponDeliveryPlanner.MissionObjectives
Imports WeaponDeliveryPlanner.VehicleTypes
Imports WeaponDeliveryPlanner.WeaponTypes
Imports WeaponDeliveryPlanner.WeaponDataTable
Imports WeaponDeliveryPlanner.LookupTables

Imports BMSUtils.BMSUtils
Imports BMSUtils.BMSUtils.FileUtils
Imports BMSUtils.BMSUtils.Resources
Imports BMSUtils.Terrain
Imports BMSUtils.Terrain.TEDTerrainDatabase
Imports BMSUtils.WeaponInfoTable
Imports BMSUtils.Units
Imports BMSUtils.Geodesy
Imports BMSUtils.GlobalVariables
Imports WeaponDeliveryPlanner.DataTypes
Imports WeaponDeliveryPlanner.CampaignData
Imports BMSUtils

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the green icon fields from the resource bundle grndark.idx, looked for first under
    ''' artdir and then under strFalconDir. A field is written only when a resource with its
    ''' exact ID is present. A successful read stores the keyed bitmap, and a failed read stores
    ''' Nothing. Fields with no matching resource, or with a non-image resource, keep their
    ''' previous value. FlagBlank is whitened first, whether or not the bundle is found.
    ''' </summary>
    Private Sub LoadIconGreen()

        ' Until blnLoaded is set, this returns at once and leaves FlagBlank and every icon
        ' field as they were.
        If Not blnLoaded Then Exit Sub
        ' Without artdir there is no first path to build, so the method stops before FlagBlank
        ' is touched.
        If IsNothing(artdir) Then
            ' IsNothing checks only for a Nothing reference. Any String value in artdir, whatever
            ' its content, therefore goes on to the FlagBlank reset and the path building below.
            ' Leaving here also means strFalconDir is never tried, even when it names a usable
            ' folder.
            Exit Sub
        End If

        ' FlagBlank is whitened over a 53 by 31 pixel area from its top-left corner. This
        ' happens before any file check, so FlagBlank is reset even when the bundle is missing
        ' and the method exits early. Pixels outside that area keep their old content.
        Using g As Graphics = Graphics.FromImage(FlagBlank)
            ' Graphics.FromImage on the line above raises if FlagBlank is Nothing or has an
            ' indexed pixel format. No Try surrounds it, so that exception reaches the caller
            ' before any bundle is read. The nested Using blocks dispose the brush and then the
            ' Graphics object, even when the fill throws.
            Using br As New SolidBrush(Color.White)
                ' The rectangle covers x from 0 to 52 and y from 0 to 30. On a FlagBlank smaller
                ' than that, GDI+ clips the fill to the bitmap's edges, so a small bitmap does not
                ' by itself cause an error.
                g.FillRectangle(br, New Rectangle(0, 0, 53, 31))
            End Using
        End Using

        Dim img As System.Drawing.Bitmap = Nothing

        ' Object icons (from GRNDARK.IDX)
        Dim filename As String

        ' A separator is added only when artdir lacks a trailing backslash. Both "art" and
        ' "art\" therefore give "art\resource\grndark.idx".
        filename = artdir
        ' Mid counts characters from 1, so a start of filename.Length with length 1 returns the
        ' last character. For artdir "X\art" that character is "t", so a backslash is added. A
        ' trailing forward slash is not a backslash either, so it also gets a backslash after it.
        If Mid(filename, filename.Length, 1) <> "\" Then filename = filename + "\"
        ' If artdir is a relative path, the joined path is relative too. File.Exists then resolves
        ' it against the process's current directory at the time of the call, so a change of that
        ' directory changes which bundle is found.
        filename = filename & "resource\grndark.idx"
        ' File.Exists returns False rather than throwing for a path that is malformed or
        ' cannot be accessed. Such a location falls through to the fallback below.
        If Not File.Exists(filename) Then
            ' Unlike artdir, strFalconDir gets no trailing-separator check and is joined with
            ' a leading backslash. For example, "X" gives "X\data\art\resource\grndark.idx".
            filename = strFalconDir & "\data\art\resource\grndark.idx"
        End If
        ' If neither path exists the method ends here. The icon fields keep whatever they
        ' held, and only FlagBlank has been redrawn.
        If Not File.Exists(filename) Then
            ' A Sub returns no value, and no flag is set here. The caller therefore cannot tell
            ' this early exit from a bundle that holds none of the IDs below, because in both
            ' cases the icon fields are left unchanged.
            Exit Sub
        End If

        ' Load is not inside a Try. A bundle that exists but cannot be read raises to the
        ' caller instead of leaving the icons empty.
        Dim rs As New BMSUtils.BMSUtils.Resources.F4ResourceBundleReader
        ' Load must come before the loop, because NumResources, GetResourceID, GetResourceType and
        ' GetImageResource all read the bundle loaded by this call. One reader and one Load serve
        ' all icons, so each call of this method loads the bundle once, not once per icon.
        rs.Load(filename)

        ' The For bound rs.NumResources - 1 is evaluated once, when the loop starts, as in any VB
        ' For statement. The reader's count is therefore read a single time per call.
        Dim idx As Integer
        ' Each matching block copies idx into id just before the reader calls, so the two hold the
        ' same index whenever the reader is asked for a type or an image. Neither variable carries
        ' anything from one iteration, or from an earlier call, that the code depends on.
        Dim id As Integer
        ' The loop visits every resource index once, in bundle order. If two resources share
        ' an ID, the later index is handled last and its result wins, including a failure that
        ' clears the field. With zero resources no icon field is touched.
        For idx = 0 To rs.NumResources - 1
            ' The blocks are separate If statements, not ElseIf, so every name is compared at
            ' every index. An index still fills at most one field, because the names are all
            ' different. GetResourceID sits outside the Try, so an exception from it ends the
            ' whole method and passes to the caller.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_VERT_DOUBLE" Then
                ' id is the position in the bundle, not the resource ID string.
                ' GetResourceType and GetImageResource both take this position.
                id = idx
                ' The Try begins after the ID match and after id is set. It covers only the type
                ' read, the image read, the keying and the field assignment. An exception caught
                ' here is swallowed, the For goes on with the next index, and the remaining icons
                ' still load.
                Try
                    ' GetResourceType is inside the Try, so a failure while reading the type
                    ' clears the field just as a failed image read does.
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    ' A resource that has the right name but is not an image leaves the field
                    ' as it was, so a bitmap from an earlier call survives. Only an exception
                    ' clears the field.
                    If type = F4ResourceType.Image Then
                        ' A Nothing result here would make MakeTransparent throw, and the
                        ' Catch below then clears the field.
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        ' The same key color is used for every icon in this method. An icon
                        ' whose background differs from it keeps that background opaque.
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        ' MakeTransparent changes bmp in place, so the field below receives
                        ' the keyed bitmap. Without this call the key-colored pixels would
                        ' stay opaque.
                        bmp.MakeTransparent(color)

                        ' The field is set only after keying succeeds. A failure partway
                        ' through goes to the Catch and never leaves an unkeyed bitmap in the
                        ' field.
                        IconVertDblGreen = bmp
                    End If
                Catch ex As Exception
                    ' Clearing here drops any bitmap from an earlier call, as well as one that
                    ' is only partly prepared. After this method returns, every one of these
                    ' fields can therefore be Nothing.
                    IconVertDblGreen = Nothing
                End Try
            End If
            ' Each of the 53 If tests in this loop calls GetResourceID again, so every pass makes
            ' 53 such calls whatever the ID turns out to be. A bundle of 200 resources thus costs
            ' 10,600 ID reads. Type and image reads happen only at indexes whose ID matches one of
            ' the strings.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_SUNCHON" Then
                id = idx
                Try
                    ' type, bmp and color are declared within the Try, so their scope ends with
                    ' it. That is why every block can declare the same three names without a
                    ' clash, and why nothing read in one block is visible in the next.
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        ' GetImageResource receives the same index that just passed the ID and
                        ' type checks. The bitmap therefore always comes from the resource that
                        ' was tested, never from a neighbouring entry.
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        ' Color.FromArgb takes alpha, red, green and blue in that order, so this
                        ' key has alpha 0, red 248, green 0 and blue 248. VB names ignore case, so
                        ' color and Color are one identifier here. Because the local's type is
                        ' also Color, VB still resolves Color.FromArgb to the shared method of the
                        ' type.
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' The field and bmp now refer to the same Bitmap object. bmp goes out of
                        ' scope at the end of the If, so from then on the field is the reference
                        ' this method keeps.
                        IconSunchonGreen = bmp
                    End If
                Catch ex As Exception
                    ' If the Catch runs after GetImageResource has already returned, the bitmap it
                    ' produced is dropped along with bmp. IconSunchonGreen then stays Nothing
                    ' unless a later index with the same ID loads successfully.
                    IconSunchonGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_PANGHYON" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' In this first group the fields leave out the ASTRIP part of the ID, so
                        ' ICON_ASTRIP_PANGHYON fills IconPanghyonGreen and ICON_ASTRIP_VERT_DOUBLE
                        ' fills IconVertDblGreen. The plain HORZ, VERT, 45 and 135 IDs further
                        ' down keep it, in fields such as IconAstripHorzGreen.
                        IconPanghyonGreen = bmp
                    End If
                Catch ex As Exception
                    IconPanghyonGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_ONCHON" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconOnchonGreen = bmp
                    End If
                Catch ex As Exception
                    IconOnchonGreen = Nothing
                End Try
            End If
            ' An example of the index-order rule: indexes 4 and 9 both carry ICON_ASTRIP_TOKSAN,
            ' and index 4 is a good image. If reading index 9 throws, IconToksanGreen ends as
            ' Nothing. If index 9 is instead a non-image entry, the keyed bitmap from index 4
            ' remains.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_TOKSAN" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconToksanGreen = bmp
                    End If
                Catch ex As Exception
                    IconToksanGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_KUNSAN" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconKunsanGreen = bmp
                    End If
                Catch ex As Exception
                    IconKunsanGreen = Nothing
                End Try
            End If
            ' The ID ends in KIMPOINT, but the field is IconKimpoGreen. A text search for one name
            ' will not find the other.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_KIMPOINT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconKimpoGreen = bmp
                    End If
                Catch ex As Exception
                    IconKimpoGreen = Nothing
                End Try
            End If
            ' No field is tied to the others in its group. IconKunsanGreen can hold a bitmap
            ' loaded in this call while IconSeoulGreen still holds one from an earlier call, if
            ' the bundle read now lacks ICON_ASTRIP_SEOUL.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_SEOUL" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconSeoulGreen = bmp
                    End If
                Catch ex As Exception
                    IconSeoulGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_WANSAN" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' The ID is spelled WANSAN, while the field is IconWonsanGreen, with an o.
                        ' Only the ID string takes part in the match, so it must stay exactly as
                        ' the bundle spells it, whatever the field is called.
                        IconWonsanGreen = bmp
                    End If
                Catch ex As Exception
                    IconWonsanGreen = Nothing
                End Try
            End If
            ' The LNG_ resources are separate from the plain ICON_ASTRIP_HORZ, VERT, 45 and
            ' 135 resources further down. Both sets are loaded, and they are kept in different
            ' fields.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_LNG_HORZ" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' IconLngHorzGreen and IconAstripHorzGreen, which is filled further down,
                        ' depend on different IDs. A bundle may supply one and not the other, and
                        ' each field is then set or kept on its own.
                        IconLngHorzGreen = bmp
                    End If
                Catch ex As Exception
                    IconLngHorzGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_LNG_VERT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconLngVertGreen = bmp
                    End If
                Catch ex As Exception
                    IconLngVertGreen = Nothing
                End Try
            End If
            ' The 45 and 135 in these IDs are only text to match. Apart from keying, the code does
            ' not rotate or change the bitmap, so each orientation must already exist in the
            ' bundle as its own image.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_LNG_45" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconLng45Green = bmp
                    End If
                Catch ex As Exception
                    IconLng45Green = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_LNG_135" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconLng135Green = bmp
                    End If
                Catch ex As Exception
                    IconLng135Green = Nothing
                End Try
            End If
            ' Unlike the first group, these four plain orientation IDs fill fields that keep
            ' Astrip in their names, such as IconAstripHorzGreen here. They sit alongside the
            ' IconLng fields that the LNG IDs above fill.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_HORZ" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconAstripHorzGreen = bmp
                    End If
                Catch ex As Exception
                    IconAstripHorzGreen = Nothing
                End Try
            End If
            ' The comparison is on the whole string, and with the default Option Compare
            ' Binary it is case-sensitive. So ICON_ASTRIP_VERT matches neither
            ' ICON_ASTRIP_VERT_DOUBLE nor ICON_ASTRIP_LNG_VERT, and each orientation needs its
            ' own exact ID.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_VERT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconAstripVertGreen = bmp
                    End If
                Catch ex As Exception
                    IconAstripVertGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ASTRIP_45" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconAstrip45Green = bmp
                    End If
                Catch ex As Exception
                    IconAstrip45Green = Nothing
                End Try
            End If
            ' ICON_ASTRIP_135 is the last of the seventeen ICON_ASTRIP_ IDs handled in this loop.
            ' The blocks that follow match IDs outside that prefix, and each still writes one
            ' field of its own.
            If rs.GetResourceID(idx) = "ICON_ASTRIP_135" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconAstrip135Green = bmp
                    End If
                Catch ex As Exception
                    IconAstrip135Green = Nothing
                End Try
            End If
            ' Each block writes only its own field, so the order of the blocks does not
            ' matter. Only the order of indexes in the bundle decides which duplicate wins.
            If rs.GetResourceID(idx) = "ICON_SAM" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_SAM fills IconSamSiteGreen. The field name adds Site, which the ID
                        ' does not contain.
                        IconSamSiteGreen = bmp
                    End If
                Catch ex As Exception
                    IconSamSiteGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_RADAR" Then
                id = idx
                Try
                    ' No check skips icons that already hold a bitmap from an earlier call. Every
                    ' call therefore reads the type and image again for each matching ID it finds,
                    ' including ICON_RADAR here.
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconRadarGreen = bmp
                    End If
                Catch ex As Exception
                    IconRadarGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ARMYBASE" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconArmyBaseGreen = bmp
                    End If
                Catch ex As Exception
                    IconArmyBaseGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_FIXARTIL" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_FIXARTIL fills IconFixedArtGreen. The two other ART-ending fields
                        ' further down, IconSpArtGreen and IconTowedArtGreen, come from
                        ' ICON_SPARTIL and ICON_TOWEDART.
                        IconFixedArtGreen = bmp
                    End If
                Catch ex As Exception
                    IconFixedArtGreen = Nothing
                End Try
            End If
            ' Example: in a bundle of 60 resources with ICON_NUCLEAR at index 12, this block's Try
            ' runs once, at idx 12. At the other 59 indexes this If is false, and the reader is
            ' asked only for the ID.
            If rs.GetResourceID(idx) = "ICON_NUCLEAR" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconNuclearGreen = bmp
                    End If
                Catch ex As Exception
                    IconNuclearGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_INDUSTRY" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconIndustryGreen = bmp
                    End If
                Catch ex As Exception
                    IconIndustryGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_BRIDGE_HORZ" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_BRIDGE_HORZ and ICON_BRIDGE_VERT end like ICON_ASTRIP_HORZ and
                        ' ICON_ASTRIP_VERT, but the whole IDs differ. The Bridge fields and the
                        ' IconAstrip fields therefore never overwrite each other.
                        IconBridgeHorzGreen = bmp
                    End If
                Catch ex As Exception
                    IconBridgeHorzGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_BRIDGE_VERT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconBridgeVertGreen = bmp
                    End If
                Catch ex As Exception
                    IconBridgeVertGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_COM_CONTRL" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_COM_CONTRL fills IconCCCGreen. Neither name contains the other, so
                        ' search by the ID string when tracing this field.
                        IconCCCGreen = bmp
                    End If
                Catch ex As Exception
                    IconCCCGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_DEPO" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' The ID is ICON_DEPO, with no final T, while the field is IconDepotGreen.
                        ' The match needs the ID exactly as written here.
                        IconDepotGreen = bmp
                    End If
                Catch ex As Exception
                    IconDepotGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_PORT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconPortGreen = bmp
                    End If
                Catch ex As Exception
                    IconPortGreen = Nothing
                End Try
            End If
            ' ICON_CITY, ICON_TOWN and ICON_VILLAGE fill three separate fields, and none falls
            ' back to another. A bundle that lacks ICON_TOWN leaves IconTownGreen as it was, even
            ' when IconCityGreen loads.
            If rs.GetResourceID(idx) = "ICON_CITY" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconCityGreen = bmp
                    End If
                Catch ex As Exception
                    IconCityGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_TOWN" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconTownGreen = bmp
                    End If
                Catch ex As Exception
                    IconTownGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_VILLAGE" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconVillageGreen = bmp
                    End If
                Catch ex As Exception
                    IconVillageGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_GEOPOINT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconIntersectionGreen = bmp
                    End If
                Catch ex As Exception
                    IconIntersectionGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_NAVBEACON" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconNavBeaconGreen = bmp
                    End If
                Catch ex As Exception
                    IconNavBeaconGreen = Nothing
                End Try
            End If
            ' Field names do not always follow the resource ID. ICON_FIXED_WING fills
            ' IconSquadronGreen, and ICON_GEOPOINT above fills IconIntersectionGreen. Search
            ' by the ID string when tracing which resource feeds a field.
            If rs.GetResourceID(idx) = "ICON_FIXED_WING" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconSquadronGreen = bmp
                    End If
                Catch ex As Exception
                    IconSquadronGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_AIRDEFENSE" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' The ID spells AIRDEFENSE with an S, and the field IconAirDefenceGreen
                        ' spells it with a C. Code that reads the field must use the C spelling.
                        IconAirDefenceGreen = bmp
                    End If
                Catch ex As Exception
                    IconAirDefenceGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_AIRMOBINFANT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_AIRMOBINFANT fills IconAirMobileGreen and has no effect on
                        ' IconInfantryGreen further down.
                        IconAirMobileGreen = bmp
                    End If
                Catch ex As Exception
                    IconAirMobileGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ARMOR" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_ARMOR fills only IconArmorGreen. ICON_ARMCAV in the next block is a
                        ' different string and fills IconArmorCavGreen, a field whose name spells
                        ' ARMOR although its ID does not.
                        IconArmorGreen = bmp
                    End If
                Catch ex As Exception
                    IconArmorGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ARMCAV" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconArmorCavGreen = bmp
                    End If
                Catch ex As Exception
                    IconArmorCavGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_ENGINEER" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconEngineerGreen = bmp
                    End If
                Catch ex As Exception
                    IconEngineerGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_HQ" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconHqGreen = bmp
                    End If
                Catch ex As Exception
                    IconHqGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_INFANTRY" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' IconInfantryGreen is written only from ICON_INFANTRY. ICON_MECINFANTRY
                        ' in the next block fills IconMechInfantryGreen, whose name has an h that
                        ' the ID lacks.
                        IconInfantryGreen = bmp
                    End If
                Catch ex As Exception
                    IconInfantryGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_MECINFANTRY" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconMechInfantryGreen = bmp
                    End If
                Catch ex As Exception
                    IconMechInfantryGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_MULTIROCKET" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconMultiRocketGreen = bmp
                    End If
                Catch ex As Exception
                    IconMultiRocketGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_SURFACEMISS" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_SURFACEMISS fills IconMissileGreen. The SURFACE part of the ID does
                        ' not appear in the field name.
                        IconMissileGreen = bmp
                    End If
                Catch ex As Exception
                    IconMissileGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_SPARTIL" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' ICON_SPARTIL fills IconSpArtGreen, which leaves out the IL at the end of
                        ' the ID. ICON_TOWEDART in the next block keeps its full word in
                        ' IconTowedArtGreen.
                        IconSpArtGreen = bmp
                    End If
                Catch ex As Exception
                    IconSpArtGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_TOWEDART" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconTowedArtGreen = bmp
                    End If
                Catch ex As Exception
                    IconTowedArtGreen = Nothing
                End Try
            End If
            ' From here to the end, each ID fills a field with the same word, such as ICON_CARRIER
            ' filling IconCarrierGreen and ICON_PTBOAT filling IconPtBoatGreen. The one exception
            ' is ICON_SUPPLYSHIP, which fills IconSupplyGreen.
            If rs.GetResourceID(idx) = "ICON_CARRIER" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconCarrierGreen = bmp
                    End If
                Catch ex As Exception
                    IconCarrierGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_CRUISER" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconCruiserGreen = bmp
                    End If
                Catch ex As Exception
                    IconCruiserGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_DESTROYER" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconDestroyerGreen = bmp
                    End If
                Catch ex As Exception
                    IconDestroyerGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_FRIGATE" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconFrigateGreen = bmp
                    End If
                Catch ex As Exception
                    IconFrigateGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_PTBOAT" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconPtBoatGreen = bmp
                    End If
                Catch ex As Exception
                    IconPtBoatGreen = Nothing
                End Try
            End If
            If rs.GetResourceID(idx) = "ICON_SUPPLYSHIP" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        IconSupplyGreen = bmp
                    End If
                Catch ex As Exception
                    IconSupplyGreen = Nothing
                End Try
            End If
            ' To add an icon, copy a whole block including its Catch. A failed read then
            ' clears the new field instead of leaving a stale image.
            If rs.GetResourceID(idx) = "ICON_TANKER" Then
                id = idx
                Try
                    Dim type As BMSUtils.BMSUtils.Resources.F4ResourceType = rs.GetResourceType(id)
                    If type = F4ResourceType.Image Then
                        Dim bmp As System.Drawing.Bitmap = rs.GetImageResource(id)
                        Dim color As Color = Color.FromArgb(0, 248, 0, 248)
                        bmp.MakeTransparent(color)

                        ' IconTankerGreen is the last field this method can write. After this
                        ' block the For moves to the next index, and after the last index the
                        ' method ends with no further step, leaving rs to go out of scope.
                        IconTankerGreen = bmp
                    End If
                Catch ex As Exception
                    ' A failure on the final index ends like any other: the field becomes Nothing,
                    ' the loop finishes, and the method returns normally. The caller never sees an
                    ' exception raised inside these Try blocks.
                    IconTankerGreen = Nothing
                End Try
            End If

        Next

    End Sub

End Class
