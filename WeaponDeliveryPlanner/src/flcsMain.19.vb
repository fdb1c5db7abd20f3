Imports System.Net.Mail
Imports System.Net.Mime.MediaTypeNames
Imports BMSUtils
Imports BMSUtils.BMSUtils.Databases
Imports System.Data.OleDb
#If Win64 Then

#End If
Imports System.IO
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the yellow icon fields from the ylwdark resource bundle. Each icon is handled on its
    ''' own. An ID absent from the bundle leaves its field as it was. An ID whose load fails sets
    ''' its field to Nothing. Callers drawing these icons must allow for any of them being Nothing.
    ''' </summary>
    Private Sub LoadIconYellow()
        ' Runs only after blnLoaded is set. An earlier call returns at once, leaving every icon
        ' and FlagBlank untouched.
        If blnLoaded = False Then Exit Sub

        ' artdir must be set even though the fallback below uses strFalconDir. With artdir
        ' Nothing, the fallback path is never tried and no icon is loaded.
        If IsNothing(artdir) Then Exit Sub

        ' FlagBlank is painted white over 0,0 to 53,31 before any file check. This happens even
        ' when the method returns early because no bundle is found.
        Using ayGraphics As Graphics = Graphics.FromImage(FlagBlank), ayBrush As New SolidBrush(Color.White)
            ' Rectangle takes a width and a height, so this fills columns 0 through 52 and rows 0
            ' through 30 of FlagBlank. Any part of a larger FlagBlank keeps its pixels, and
            ' drawing on a smaller one is clipped to its bounds. If FlagBlank is Nothing,
            ' Graphics.FromImage throws an ArgumentNullException. Nothing here catches that
            ' exception, so it leaves the method before any bundle is read. The Using block
            ' disposes both the Graphics and the brush even when FillRectangle throws.
            ayGraphics.FillRectangle(ayBrush, New Rectangle(0, 0, 53, 31))
        End Using

        Dim ayBitmap As System.Drawing.Bitmap = Nothing
        ' strFile starts as a copy of artdir and changes at most by gaining one trailing
        ' backslash. artdir itself is never altered, because only this local variable is
        ' reassigned and .NET strings are immutable.
        Dim strFile As String

        ' Holds only the final character of strFile, which the separator test below reads once.
        Dim m_str_Last_Char_Art_Dir As String

        ' vFile is the single path handed to Load. It is built from artdir first and may be
        ' replaced by the strFalconDir path. One call therefore reads at most one bundle, and
        ' icons from the two locations are never mixed in one pass.
        Dim vFile As String

        ' Worked path: with artdir set to "X:\art", strFile becomes "X:\art\" and the first
        ' candidate becomes "X:\art\resource\ylwdark.idx".
        strFile = artdir

        ' Appends a separator only when the last character is not one. For example, "X:\art"
        ' becomes "X:\art\", while "X:\art\" is kept as is, so the joined path never has a doubled
        ' or missing backslash.
        m_str_Last_Char_Art_Dir = Mid$(strFile, Len(strFile), 1)
        ' Only a backslash counts as a separator here. An artdir ending in a forward slash, such
        ' as "X:/art/", still gets a backslash appended. An empty artdir makes Len return 0, and
        ' Mid$ with a start of 0 throws an ArgumentException on the line above. Nothing in this
        ' method catches that exception.
        If m_str_Last_Char_Art_Dir <> "\" Then strFile = strFile & "\"

        ' The bundle is looked up under artdir\resource first.
        vFile = strFile & "resource\ylwdark.idx"

        ' Fallback when artdir has no bundle. strFalconDir is joined with a leading backslash and
        ' gets no trailing-separator check, so it is expected to arrive without a trailing one.
        If File.Exists(vFile) = False Then vFile = strFalconDir & "\data\art\resource\ylwdark.idx"

        ' Neither location has the file. No icon field is touched, so each keeps the value it held
        ' before this call.
        If File.Exists(vFile) = False Then
            ' The artdir bundle always wins. The fallback is consulted only when that file is
            ' absent, even if the fallback bundle holds more icons. Because this is a Sub, the
            ' caller gets no sign that neither file was found.
            Exit Sub
        End If

        ' Resource index running from 0 to NumResources - 1. It is the only value the per-ID
        ' blocks use to address entries in the reader.
        Dim y As Integer
        ' Each matching block sets this to y before using it, so inside a block it always equals
        ' y. After the loop it holds the index of the last entry whose ID matched, but nothing
        ' here reads it then.
        Dim imgNbr As Integer

        ' One reader serves every icon in the loop, so the index file is loaded once per call
        ' rather than once per icon.
        Dim ayRDR As New BMSUtils.BMSUtils.Resources.F4ResourceBundleReader

        ' Load is outside any Try. An exception from it leaves the method before any icon field is
        ' set.
        ayRDR.Load(vFile)

        ' Every resource index is tested against every ID below. The tests are independent If
        ' blocks, so block order does not matter. An empty bundle gives no passes and changes
        ' nothing. If the bundle lists an ID more than once, each matching index runs that block
        ' again and can overwrite the earlier result.
        For y = 0 To ayRDR.NumResources - 1

            ' The test compares the whole ID string, so ICON_ASTRIP_VERT further down does not
            ' match this resource, and this block does not match that one.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_VERT_DOUBLE" Then
                ' The end value NumResources - 1 is evaluated once, when the For loop starts, so
                ' the count is read a single time per call. Copying y here makes the type check
                ' and the image fetch below address the same entry. For example, a match at index
                ' 5 reads the type and the pixels of entry 5.
                imgNbr = y

                ' The Try starts after the ID test. An exception thrown by GetResourceID in any If
                ' condition is therefore caught by no block. It ends the whole method, and every
                ' icon not yet reached keeps its old value.
                Try

                    ' Only BC_PIXELIMAGE entries are passed to GetImageResource. This type check
                    ' guards that call for every ID below.
                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    ' A resource with this ID but of another type is skipped without touching the
                    ' field. The field keeps whatever it held before, which differs from the
                    ' failure path below, where it is cleared.
                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        ' The image is fetched by index, not by ID. It therefore comes from
                        ' exactly the entry whose ID just matched, even when several entries share
                        ' that ID.
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        ' The key colour is red 248, green 0, blue 248, not 255,0,255. Only pixels
                        ' of that exact shade are keyed out; a 255,0,255 pixel would stay visible.
                        ' Every block below uses the same key.
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        ' The colour is keyed out on artBitmap itself, and the field is assigned
                        ' only after this call returns. A throw here therefore never leaves a
                        ' half-processed image in the field.
                        artBitmap.MakeTransparent(kolor)
                        ' This assignment is the last statement in the Try. Reaching it means the
                        ' type read, the fetch and the keying all succeeded for this entry.
                        IconVertDblYellow = artBitmap
                    End If

                Catch ex As Exception
                    ' Any exception from reading the type, building the image or keying the colour
                    ' ends up here. It sets the field to Nothing, so a failing icon never keeps a
                    ' bitmap from an earlier call. The loop then goes on to the next resource, and
                    ' one bad icon does not stop the rest from loading.
                    IconVertDblYellow = Nothing

                End Try

            End If

            ' Every remaining block follows the same steps. It checks for a pixel image, keys out
            ' 248,0,248 and assigns the field. On failure it sets that field to Nothing.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_SUNCHON" Then
                ' One resource has one ID, so for a given index at most one of the 53 blocks can
                ' match. All 53 conditions are still evaluated, which means 53 calls to
                ' GetResourceID per index. For a bundle of 200 resources, that is 10,600 calls in
                ' one pass.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconSunchonYellow = artBitmap
                    End If

                Catch ex As Exception
                    ' Nothing from ex is used. A cleared IconSunchonYellow therefore leaves no
                    ' record of which step failed, whether the type read, the fetch or the keying.
                    IconSunchonYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_PANGHYON" Then
                imgNbr = y

                Try

                    ' rType is declared inside the Try, so its scope ends with that Try block.
                    ' Each block reuses the same name without a clash.
                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconPanghyonYellow = artBitmap
                    End If

                Catch ex As Exception
                    ' Worked case for a duplicated ID: ICON_ASTRIP_PANGHYON sits at indexes 10 and
                    ' 40. Entry 10 loads, then entry 40 throws. IconPanghyonYellow ends the call
                    ' as Nothing even though entry 10 had loaded.
                    IconPanghyonYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_ONCHON" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    ' The test compares against a single enum member. Every other F4ResourceType
                    ' value takes the skip path described in the first block.
                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' Worked case: ICON_ASTRIP_ONCHON appears at index 12 as a pixel image and
                        ' again at index 30 as another type. Entry 30 is skipped, so
                        ' IconOnchonYellow keeps the bitmap from entry 12.
                        IconOnchonYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconOnchonYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_TOKSAN" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        ' Color.FromArgb takes alpha first. The leading 0 is the alpha argument,
                        ' and 248, 0, 248 are the red, green and blue values.
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconToksanYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconToksanYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_KUNSAN" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        ' Suppose GetImageResource returns Nothing instead of throwing. The
                        ' MakeTransparent call on the next line then throws a
                        ' NullReferenceException, and the Catch sets IconKunsanYellow to Nothing.
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconKunsanYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconKunsanYellow = Nothing

                End Try
            End If

            ' The ID string is spelled differently from the field name IconKimpoYellow. Renaming
            ' the field must not change this string, since the match is on the string exactly as
            ' written.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_KIMPOINT" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' Worked case across two calls: the first call's bundle holds
                        ' ICON_ASTRIP_KIMPOINT and fills IconKimpoYellow. A later call's bundle
                        ' lacks that ID, so this block never runs and the earlier image stays in
                        ' the field.
                        IconKimpoYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconKimpoYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_SEOUL" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        ' The key colour is written out separately in each of the 53 blocks.
                        ' Changing it means editing every copy, or different icons end up keyed on
                        ' different colours.
                        artBitmap.MakeTransparent(kolor)
                        IconSeoulYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconSeoulYellow = Nothing

                End Try
            End If

            ' The ID string is spelled differently from the field name IconWonsanYellow. Keep the
            ' string as written when renaming the field.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_WANSAN" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconWonsanYellow = artBitmap
                    End If

                Catch ex As Exception
                    ' Catch ex As Exception takes every exception type derived from Exception.
                    ' Failures from GetResourceType, GetImageResource and MakeTransparent
                    ' therefore all end the same way for IconWonsanYellow.
                    IconWonsanYellow = Nothing

                End Try
            End If

            ' The LNG_ IDs are separate resources from the plain ICON_ASTRIP_HORZ, VERT, 45 and
            ' 135 handled further down. Each fills its own field, and a whole-string match keeps
            ' them apart.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_LNG_HORZ" Then
                ' ICON_ASTRIP_LNG_HORZ fills IconLngHorzYellow, while ICON_ASTRIP_HORZ fills
                ' IconAstripHorzYellow. The two fields load independently, so either can be
                ' Nothing while the other holds an image.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconLngHorzYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconLngHorzYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_LNG_VERT" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' ICON_ASTRIP_LNG_VERT and ICON_ASTRIP_VERT differ only by the LNG_ part.
                        ' A bundle that holds just one of them fills just its own field.
                        IconLngVertYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconLngVertYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_LNG_45" Then
                ' ICON_ASTRIP_LNG_45 and ICON_ASTRIP_45 end in the same digits but are different
                ' whole strings. Each index can reach at most one of these two blocks.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconLng45Yellow = artBitmap
                    End If

                Catch ex As Exception
                    IconLng45Yellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_LNG_135" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconLng135Yellow = artBitmap
                    End If

                Catch ex As Exception
                    ' The LNG_ blocks are independent like all the others. A failure here clears
                    ' only IconLng135Yellow and leaves the three LNG_ fields loaded just before it
                    ' untouched.
                    IconLng135Yellow = Nothing

                End Try
            End If

            ' Whole-string match: ICON_ASTRIP_LNG_HORZ has its own block above and does not land
            ' here.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_HORZ" Then
                ' ICON_ASTRIP_HORZ, ICON_ASTRIP_LNG_HORZ and ICON_BRIDGE_HORZ each fill their own
                ' field. Sharing the _HORZ ending has no effect on matching.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconAstripHorzYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconAstripHorzYellow = Nothing

                End Try
            End If

            ' Whole-string match: ICON_ASTRIP_VERT_DOUBLE and ICON_ASTRIP_LNG_VERT have their own
            ' blocks and do not land here.
            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_VERT" Then
                ' This fills IconAstripVertYellow. That field is distinct from IconVertDblYellow,
                ' which is filled from ICON_ASTRIP_VERT_DOUBLE at the top of the loop.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconAstripVertYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconAstripVertYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_45" Then
                ' ICON_ASTRIP_45 fills IconAstrip45Yellow. IconLng45Yellow is set in this method
                ' only from ICON_ASTRIP_LNG_45.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconAstrip45Yellow = artBitmap
                    End If

                Catch ex As Exception
                    IconAstrip45Yellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ASTRIP_135" Then
                ' This is the last ICON_ASTRIP_ ID tested. The IDs in the blocks that follow have
                ' no ASTRIP part.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconAstrip135Yellow = artBitmap
                    End If

                Catch ex As Exception
                    IconAstrip135Yellow = Nothing

                End Try
            End If

            ' ICON_SAM fills IconSamSiteYellow, and ICON_RADAR below fills IconRadarYellow. Each
            ' is matched on its own full string.
            If ayRDR.GetResourceID(y) = "ICON_SAM" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconSamSiteYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconSamSiteYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_RADAR" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconRadarYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconRadarYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ARMYBASE" Then
                ' ICON_ARMYBASE and ICON_ARMOR, further down, begin with the same letters. Only
                ' the exact string ICON_ARMYBASE reaches IconArmyBaseYellow.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconArmyBaseYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconArmyBaseYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_FIXARTIL" Then
                ' ICON_FIXARTIL fills IconFixedArtYellow. The ID is not spelled like the field, so
                ' search for this string when tracing where the field is set.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconFixedArtYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconFixedArtYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_NUCLEAR" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' When the type check fails, IconNuclearYellow is neither assigned nor
                        ' cleared. If it was Nothing before the call, for example from an earlier
                        ' failed load, it stays Nothing.
                        IconNuclearYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconNuclearYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_INDUSTRY" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' A Nothing IconIndustryYellow after a call can come from three paths. The
                        ' bundle may have no ICON_INDUSTRY entry while the field was already
                        ' Nothing. It may have a non-pixel entry while the field was Nothing. Or
                        ' the load may have failed.
                        IconIndustryYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconIndustryYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_BRIDGE_HORZ" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    ' Any bundle entry whose ID is not one of the 53 strings in this loop matches
                    ' no block and is passed over. Its type is never read and its pixels are never
                    ' decoded.
                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconBridgeHorzYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconBridgeHorzYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_BRIDGE_VERT" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconBridgeVertYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconBridgeVertYellow = Nothing

                End Try
            End If

            ' ICON_COM_CONTRL fills IconCCCYellow. Searching by the field name will not find this
            ' ID string.
            If ayRDR.GetResourceID(y) = "ICON_COM_CONTRL" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconCCCYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconCCCYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_DEPO" Then
                ' The ID is ICON_DEPO, with no T, while the field is IconDepotYellow. The match
                ' uses the ID exactly as written.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconDepotYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconDepotYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_PORT" Then
                ' ICON_PORT is compared as a whole string. An ID that merely begins with ICON_PORT
                ' does not reach IconPortYellow.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconPortYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconPortYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_CITY" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        ' kolor is a Color structure built afresh in each block. It carries no
                        ' state between blocks or between calls.
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconCityYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconCityYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_TOWN" Then
                ' ICON_TOWN and ICON_TOWEDART, further down, share their opening letters but fill
                ' different fields. The whole-string test keeps them apart.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconTownYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconTownYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_VILLAGE" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' Each artBitmap is local to the If that declares it, so one block's
                        ' bitmap is never visible to another block. The field is the only place
                        ' the image outlives this pass of the loop.
                        IconVillageYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconVillageYellow = Nothing

                End Try
            End If

            ' ICON_GEOPOINT fills IconIntersectionYellow. Searching by the field name will not
            ' find this ID string.
            If ayRDR.GetResourceID(y) = "ICON_GEOPOINT" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconIntersectionYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconIntersectionYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_NAVBEACON" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' The bitmap assigned here is the one keyed on the previous line. When
                        ' IconNavBeaconYellow is set by this block, its 248,0,248 pixels are
                        ' already transparent.
                        IconNavBeaconYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconNavBeaconYellow = Nothing

                End Try
            End If

            ' ICON_FIXED_WING fills IconSquadronYellow. Searching by the field name will not find
            ' this ID string.
            If ayRDR.GetResourceID(y) = "ICON_FIXED_WING" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconSquadronYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconSquadronYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_AIRDEFENSE" Then
                ' The ID spells DEFENSE with an S, while the field IconAirDefenceYellow spells it
                ' with a C. A text search for one spelling will not find the other.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconAirDefenceYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconAirDefenceYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_AIRMOBINFANT" Then
                ' ICON_AIRMOBINFANT fills IconAirMobileYellow, not IconInfantryYellow. The ID and
                ' the field name share little wording, so search for this string when tracing the
                ' field.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconAirMobileYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconAirMobileYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ARMOR" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' IconArmorYellow and IconArmorCavYellow are separate fields, filled from
                        ' ICON_ARMOR and ICON_ARMCAV. Neither ID is a prefix of the other.
                        IconArmorYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconArmorYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ARMCAV" Then
                ' ICON_ARMCAV fills IconArmorCavYellow. Searching for ARMOR finds the field but
                ' not this ID.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconArmorCavYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconArmorCavYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_ENGINEER" Then
                imgNbr = y

                Try

                    ' GetResourceType is called only for indexes whose ID matched a block. Entries
                    ' with other IDs are never type-checked.
                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconEngineerYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconEngineerYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_HQ" Then
                ' ICON_HQ is the shortest ID in the loop. The whole-string test means a longer ID
                ' that starts with ICON_HQ does not match it.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconHqYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconHqYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_INFANTRY" Then
                ' ICON_INFANTRY matches neither ICON_MECINFANTRY nor ICON_AIRMOBINFANT. Those are
                ' different whole strings even though each contains INFANT.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconInfantryYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconInfantryYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_MECINFANTRY" Then
                ' ICON_MECINFANTRY fills IconMechInfantryYellow. The ID has no H after MEC, while
                ' the field name does.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconMechInfantryYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconMechInfantryYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_MULTIROCKET" Then
                imgNbr = y

                Try

                    ' If GetResourceType throws for this entry, control jumps straight to the
                    ' Catch. GetImageResource is then never called for it.
                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconMultiRocketYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconMultiRocketYellow = Nothing

                End Try
            End If

            ' ICON_SURFACEMISS fills IconMissileYellow. Searching by the field name will not find
            ' this ID string.
            If ayRDR.GetResourceID(y) = "ICON_SURFACEMISS" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconMissileYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconMissileYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_SPARTIL" Then
                ' ICON_SPARTIL fills IconSpArtYellow, and ICON_TOWEDART below fills
                ' IconTowedArtYellow. Together with ICON_FIXARTIL above, these are three separate
                ' IDs feeding three separate fields.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconSpArtYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconSpArtYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_TOWEDART" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconTowedArtYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconTowedArtYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_CARRIER" Then
                ' imgNbr is the only variable shared between blocks, and each block overwrites it
                ' before use. No block depends on what an earlier block left in it.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconCarrierYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconCarrierYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_CRUISER" Then
                ' Suppose ICON_CRUISER at index 7 fails to load. IconCruiserYellow is cleared, and
                ' the remaining conditions for index 7 are still evaluated before the loop moves
                ' to index 8.
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconCruiserYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconCruiserYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_DESTROYER" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconDestroyerYellow = artBitmap
                    End If

                Catch ex As Exception
                    ' The Catch ends with the field cleared and no rethrow. The caller of
                    ' LoadIconYellow does not see an exception raised inside this Try or any other
                    ' per-icon Try.
                    IconDestroyerYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_FRIGATE" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconFrigateYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconFrigateYellow = Nothing

                End Try
            End If

            If ayRDR.GetResourceID(y) = "ICON_PTBOAT" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconPtBoatYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconPtBoatYellow = Nothing

                End Try
            End If

            ' ICON_SUPPLYSHIP fills IconSupplyYellow. The ID and the field name do not share the
            ' same wording.
            If ayRDR.GetResourceID(y) = "ICON_SUPPLYSHIP" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        IconSupplyYellow = artBitmap
                    End If

                Catch ex As Exception
                    IconSupplyYellow = Nothing

                End Try
            End If

            ' A new icon needs its own block inside this loop, following the same pattern: test
            ' the ID, check the type, key out 248,0,248, assign, and set the field to Nothing on
            ' failure.
            If ayRDR.GetResourceID(y) = "ICON_TANKER" Then
                imgNbr = y

                Try

                    Dim rType As BMSUtils.BMSUtils.Resources.F4ResourceType = ayRDR.GetResourceType(imgNbr)

                    If rType = BMSUtils.BMSUtils.Resources.F4ResourceType.BC_PIXELIMAGE Then
                        Dim artBitmap = ayRDR.GetImageResource(imgNbr)
                        Dim kolor = Color.FromArgb(0, 248, 0, 248)
                        artBitmap.MakeTransparent(kolor)
                        ' This is the last assignment in the loop body. Once index NumResources -
                        ' 1 has been processed, the loop ends and the method returns with no
                        ' further step, so every field is final at that point.
                        IconTankerYellow = artBitmap
                    End If

                Catch ex As Exception
                    ' As in every block, this field is cleared only when ICON_TANKER was found and
                    ' its load failed. A bundle without that ID leaves IconTankerYellow as it was.
                    IconTankerYellow = Nothing

                End Try
            End If

        Next y



    End Sub

End Class
