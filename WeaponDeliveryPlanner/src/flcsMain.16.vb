Imports System.IO

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the orange icon set from orndark.idx and stores each recognised image, with its
    ''' background keyed out, in its own field. Resources whose ids are not listed below are
    ''' ignored. The method needs blnLoaded set and artdir assigned, or it does nothing.
    ''' </summary>
    Private Sub LoadIconOrange()
        ' This return happens before FlagBlank or any icon field is touched.
        If Not blnLoaded Then Exit Sub
        ' Because of this return, a Nothing artdir also skips the strFalconDir fallback below,
        ' even if that file exists.
        If IsNothing(artdir) Then Exit Sub

        ' Graphics.FromImage raises an exception when FlagBlank is Nothing or has an indexed pixel
        ' format. FlagBlank must therefore already hold a non-indexed image whenever both guards
        ' above let the method through.
        Dim mygraphics As Graphics
        ' The Graphics draws straight onto FlagBlank's own pixels, not onto a copy. The white fill
        ' below lands in the same image that other members of the form hold through that field.
        mygraphics = Graphics.FromImage(FlagBlank)
        ' This runs before the bundle file is checked, so FlagBlank is whitened even when no icons
        ' are loaded. Only the area from (0, 0), 53 pixels wide and 31 high, is painted. Any
        ' pixels beyond that keep their earlier contents.
        Using whiteBrush As New SolidBrush(Color.White)
            mygraphics.FillRectangle(whiteBrush, New Rectangle(0, 0, 53, 31))
        End Using
        ' Disposing the Graphics frees only the drawing surface. FlagBlank keeps the white fill
        ' and can still be drawn or drawn on afterwards.
        mygraphics.Dispose()

        ' Create our FlightLine icon variables to be loaded from the Icons file
        Dim IconImages As System.Drawing.Bitmap = Nothing

        ' artdir is used as given, apart from the trailing backslash added below.
        Dim strIconFileName As String = artdir
        ' Mid$ counts from 1, so a start of Length picks the last character. For example, "C:\Art"
        ' has length 6 and gives "t", so a backslash is added. "C:\Art\" gives "\" and is left as
        ' it is.
        Dim LastChar As String = Mid$(strIconFileName, strIconFileName.Length, 1)
        ' Mid$ rejects a start of 0, so an empty artdir raises an exception here instead of
        ' reaching the strFalconDir path. Only a backslash counts as a trailing separator. A path
        ' ending in "/" still has "\" appended.
        If Not LastChar = "\" Then
            strIconFileName = strIconFileName + "\"
        End If

        ' The artdir path is checked first, under its resource subfolder.
        strIconFileName = strIconFileName + "resource\orndark.idx"
        ' File.Exists returns False rather than throwing when the path is malformed, too long or
        ' not accessible, or when it names a folder. Each of those cases moves on to the
        ' strFalconDir path instead of stopping here.
        If Not File.Exists(strIconFileName) Then
            ' This path is tried only when the artdir one is absent. It supplies its own leading
            ' backslash, so strFalconDir is joined exactly as given.
            strIconFileName = strFalconDir + "\data\art\resource\orndark.idx"
        End If
        ' Leaving here does not reset the icon fields. Values from an earlier successful call stay
        ' in place, and fields never loaded stay as they were.
        If Not File.Exists(strIconFileName) Then Exit Sub

        ' A new reader is created on every call, so nothing from a bundle read by an earlier call
        ' carries into this loop, while the icon fields do. Even when Load succeeds, a field whose
        ' id is absent from this bundle is neither set nor cleared and keeps its earlier value.
        Dim myF4ReadBundle As New BMSUtils.BMSUtils.Resources.F4ResourceBundleReader
        ' No Try surrounds Load. An exception from reading the bundle leaves this method, unlike
        ' the per-icon failures inside the loop, which are caught.
        myF4ReadBundle.Load(strIconFileName)

        ' When NumResources is zero the body never runs and no icon field changes. Each id is
        ' tested by a separate If rather than ElseIf, so every resource is compared against every
        ' name. If the bundle holds the same id twice, the later entry overwrites the earlier one.
        For i As Integer = 0 To myF4ReadBundle.NumResources - 1
            ' ResID and index are declared inside the loop without initialisers, and VB keeps such
            ' locals from one pass to the next. index can still hold an earlier match's position
            ' until a block sets it. Each block sets it before its first use.
            Dim ResID As String
            ' For each resource every one of the 53 If tests below runs. A bundle of 200 resources
            ' therefore makes 200 × 53 = 10,600 string comparisons, even though at most one test
            ' per resource can succeed.
            Dim index As Integer

            ' The id fetched here is compared against every name below in turn. A match runs only
            ' the block for that name, because no two names are alike.
            ResID = myF4ReadBundle.GetResourceID(i)
            ' Vertical Double
            If ResID = "ICON_ASTRIP_VERT_DOUBLE" Then
                ' index keeps the position of the matched entry. The type check and the image read
                ' both use this position, so they refer to the same resource.
                index = i
                ' The assignment is the last statement inside the Try. If GetImageResource or
                ' MakeTransparent throws, the field never receives a half-processed image, and the
                ' Catch sets it to Nothing instead.
                Try
                    ' This Select has no Case Else. A resource with this id that is not an IMAGE
                    ' leaves IconVertDblOrange holding whatever it held before, while an exception
                    ' clears it to Nothing. Every block below follows the same rule for its own
                    ' field.
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            ' If GetImageResource returned Nothing, the MakeTransparent call below
                            ' would raise a NullReferenceException. The Catch then clears the
                            ' field, so a null image and a failed read end the same way.
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            ' The first FromArgb argument is alpha and the next three are red,
                            ' green and blue. Color is a structure, so each block builds its own
                            ' key value and no block shares it with another.
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            ' Only pixels whose red, green and blue are exactly 248, 0 and 248
                            ' become transparent. A pixel at 255, 0, 255 or 248, 1, 248 stays
                            ' opaque. MakeTransparent changes this bitmap itself, so the keyed
                            ' image is the one stored in the field below. Every block below uses
                            ' the same key colour.
                            FlagImage.MakeTransparent(newcolor)
                            ' ICON_ASTRIP_VERT_DOUBLE fills IconVertDblOrange.
                            IconVertDblOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' The Try covers one resource only, so a failure here clears just this field
                    ' and the loop goes on to the next resource. Code that draws any of these icon
                    ' fields has to allow for Nothing.
                    IconVertDblOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_VERT_DOUBLE

            ' Sunchon
            If ResID = "ICON_ASTRIP_SUNCHON" Then
                ' i is the loop counter, so index simply copies it. If this id sits at position 4
                ' in a bundle of 12 resources, index becomes 4, and both the type check and the
                ' image read below use entry 4.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            IconSunchonOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' A duplicated id shows why order matters. Suppose entry 3 is a good
                    ' ICON_ASTRIP_SUNCHON image and entry 8 with the same id throws. The field
                    ' then ends as Nothing, because the later failure clears what the earlier
                    ' success stored.
                    IconSunchonOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_SUNCHON

            ' Pang hyon
            If ResID = "ICON_ASTRIP_PANGHYON" Then
                index = i
                Try
                    ' GetResourceType is also called inside the Try. An exception from the type
                    ' lookup therefore ends in the Catch as well, and the loop keeps going.
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            IconPanghyonOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' Only this block's Catch clears IconPanghyonOrange. A failure while handling
                    ' any other id never touches this field.
                    IconPanghyonOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_PANGHYON

            ' Onchon
            If ResID = "ICON_ASTRIP_ONCHON" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            ' FlagImage is scoped to this Case. Once the assignment below runs,
                            ' the field is the only place where this method keeps the bitmap.
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            ' Each matching entry writes this field once. A bundle with a single
                            ' ICON_ASTRIP_ONCHON entry therefore assigns IconOnchonOrange exactly
                            ' once during the call.
                            IconOnchonOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconOnchonOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_ONCHON

            ' Toksan
            If ResID = "ICON_ASTRIP_TOKSAN" Then
                index = i
                Try
                    ' The type and the image are both fetched by position rather than by id. The
                    ' result does not depend on how the reader would look up a duplicated id.
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            IconToksanOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconToksanOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_TOKSAN

            ' Kunsan
            If ResID = "ICON_ASTRIP_KUNSAN" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            ' Keying happens before the field is assigned. Code reading
                            ' IconKunsanOrange sees either the keyed bitmap, the value it held
                            ' before the call, or Nothing, never an unkeyed image from this call.
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            IconKunsanOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconKunsanOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_KUNSAN

            ' Kimpo
            If ResID = "ICON_ASTRIP_KIMPOINT" Then
                ' Matching uses the whole string. An id such as ICON_ASTRIP_KIMPO would fail this
                ' test, and only the exact text ICON_ASTRIP_KIMPOINT fills the field.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            ' The id is ICON_ASTRIP_KIMPOINT, while the field is IconKimpoOrange.
                            IconKimpoOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconKimpoOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_KIMPOINT

            ' Seoul
            If ResID = "ICON_ASTRIP_SEOUL" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconSeoulOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' If IconSeoulOrange was filled by an earlier call and this read now throws,
                    ' the old image is lost. The Catch overwrites the field rather than keeping
                    ' the last good value.
                    IconSeoulOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_SEOUL

            ' Wansan
            If ResID = "ICON_ASTRIP_WANSAN" Then
                ' An entry spelled ICON_ASTRIP_WONSAN matches none of the 53 names and is skipped,
                ' because only the WANSAN spelling is tested.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            ' The resource id is spelled WANSAN but the field it fills is
                            ' IconWonsanOrange, so searching for either spelling alone will not
                            ' find this pairing.
                            IconWonsanOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconWonsanOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_WANSAN

            ' Lng Horz
            If ResID = "ICON_ASTRIP_LNG_HORZ" Then
                ' Whole-string matching keeps ICON_ASTRIP_LNG_HORZ apart from ICON_ASTRIP_HORZ.
                ' The longer id fails the shorter test and the reverse, so each id reaches only
                ' its own block.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            ' The long-runway ids (LNG_HORZ, LNG_VERT, LNG_45 and LNG_135) fill
                            ' the IconLng fields. The plain ASTRIP_HORZ, VERT, 45 and 135 ids
                            ' further down fill the separate IconAstrip fields, so the two sets
                            ' must not be swapped.
                            IconLngHorzOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconLngHorzOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_LNG_HORZ

            ' Lng Vert
            If ResID = "ICON_ASTRIP_LNG_VERT" Then
                ' With a binary string compare, the VB default unless Option Compare Text is set,
                ' the test is case-sensitive. An id such as icon_astrip_lng_vert would then match
                ' nothing here.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            IconLngVertOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconLngVertOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_LNG_VERT

            ' Lng 45
            If ResID = "ICON_ASTRIP_LNG_45" Then
                ' The digits are part of the id text. ICON_ASTRIP_LNG_45 and ICON_ASTRIP_45 are
                ' therefore different strings and fill different fields.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            IconLng45Orange = FlagImage
                    End Select
                Catch ex As Exception
                    IconLng45Orange = Nothing
                End Try
            End If               ' ICON_ASTRIP_LNG_45

            ' Lng 135
            If ResID = "ICON_ASTRIP_LNG_135" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE

                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)
                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)
                            ' When the bundle holds all four long-runway ids as images, all four
                            ' IconLng fields end up set, whatever order the ids appear in. Each
                            ' field is written only by its own block.
                            IconLng135Orange = FlagImage
                    End Select
                Catch ex As Exception
                    IconLng135Orange = Nothing
                End Try
            End If               ' ICON_ASTRIP_LNG_135


            ' Icon Horizontal
            If ResID = "ICON_ASTRIP_HORZ" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_ASTRIP_HORZ fills IconAstripHorzOrange, which is distinct from
                            ' IconLngHorzOrange above.
                            IconAstripHorzOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' This clears only IconAstripHorzOrange. IconLngHorzOrange, filled by its own
                    ' block, is untouched by a failure here.
                    IconAstripHorzOrange = Nothing
                End Try
            End If               ' ICON_ASTRIP_HORZ

            ' Icon Vertical
            If ResID = "ICON_ASTRIP_VERT" Then
                ' ICON_ASTRIP_VERT is a prefix of ICON_ASTRIP_VERT_DOUBLE, yet the double id never
                ' enters here, because = compares whole strings. Each of the two ids goes only to
                ' its own block.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconAstripVertOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconAstripVertOrange = Nothing
                End Try
            End If               '  ICON_ASTRIP_VERT

            ' Icon 45
            If ResID = "ICON_ASTRIP_45" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' When the HORZ, VERT, 45 and 135 blocks all match images, the four
                            ' IconAstrip fields hold separate bitmaps, one per id.
                            IconAstrip45Orange = FlagImage
                    End Select
                Catch ex As Exception
                    IconAstrip45Orange = Nothing
                End Try
            End If               ' ICON_ASTRIP_45

            ' Icon 135
            If ResID = "ICON_ASTRIP_135" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconAstrip135Orange = FlagImage
                    End Select
                Catch ex As Exception
                    IconAstrip135Orange = Nothing
                End Try
            End If               ' ICON_ASTRIP_135

            ' Icon SAM
            If ResID = "ICON_SAM" Then
                index = i
                Try
                    ' For an ICON_SAM entry whose type is not IMAGE, only the type is read.
                    ' GetImageResource is never called for it, and IconSamSiteOrange is left as it
                    ' was.
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_SAM fills IconSamSiteOrange.
                            IconSamSiteOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconSamSiteOrange = Nothing
                End Try
            End If               ' ICON_SAM

            ' Icon Radar
            If ResID = "ICON_RADAR" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconRadarOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' After an ICON_RADAR entry fails, IconRadarOrange stays Nothing until a later
                    ' call loads it successfully. Nothing else in this method restores it.
                    IconRadarOrange = Nothing
                End Try
            End If               ' ICON_RADAR

            ' Icon Armybase
            If ResID = "ICON_ARMYBASE" Then
                ' ICON_ARMYBASE, ICON_ARMOR and ICON_ARMCAV begin alike, but they are distinct
                ' full strings. Each one reaches only its own block and fills only its own field.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_ARMYBASE fills IconArmyBaseOrange.
                            IconArmyBaseOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconArmyBaseOrange = Nothing
                End Try
            End If               ' ICON_ARMYBASE

            ' Icon FixedArt
            If ResID = "ICON_FIXARTIL" Then
                ' Even after this block matches, control still passes through every later If for
                ' the same ResID. Those tests fail, so they cost time but change no field.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_FIXARTIL fills IconFixedArtOrange.
                            IconFixedArtOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconFixedArtOrange = Nothing
                End Try
            End If               ' ICON_FIXARTIL

            ' Icon Nuclear
            If ResID = "ICON_NUCLEAR" Then
                ' A match does not end the loop or skip the later blocks. No Exit For or Continue
                ' For appears anywhere in the loop body, so every pass runs all the tests.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconNuclearOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconNuclearOrange = Nothing
                End Try
            End If               ' ICON_NUCLEAR

            ' Icon Industry
            If ResID = "ICON_INDUSTRY" Then
                ' Each block assigns a field that no other block assigns. Reordering the blocks
                ' would therefore not change which field receives which image.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconIndustryOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconIndustryOrange = Nothing
                End Try
            End If               ' ICON_INDUSTRY

            ' Icon Bridge Horizontal
            If ResID = "ICON_BRIDGE_HORZ" Then
                ' ICON_BRIDGE_HORZ shares its HORZ ending with ICON_ASTRIP_HORZ and
                ' ICON_ASTRIP_LNG_HORZ. The whole-string test still sends it only to
                ' IconBridgeHorzOrange.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconBridgeHorzOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconBridgeHorzOrange = Nothing
                End Try
            End If               ' ICON_BRIDGE_HORZ

            ' Icon Bridge Vertical
            If ResID = "ICON_BRIDGE_VERT" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconBridgeVertOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconBridgeVertOrange = Nothing
                End Try
            End If               ' ICON_BRIDGE_VERT

            ' Icon C3
            If ResID = "ICON_COM_CONTRL" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            ' The id is spelled CONTRL, without an O. An entry spelled
                            ' ICON_COM_CONTROL would match no test and would leave IconCCCOrange
                            ' unchanged.
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_COM_CONTRL fills IconCCCOrange.
                            IconCCCOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconCCCOrange = Nothing
                End Try
            End If               ' ICON_COM_CONTRL

            ' Icon Depot
            If ResID = "ICON_DEPO" Then
                ' The test needs the exact text ICON_DEPO. An id such as ICON_DEPOT fails it, and
                ' IconDepotOrange is then not touched by this call.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_DEPO fills IconDepotOrange.
                            IconDepotOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconDepotOrange = Nothing
                End Try
            End If               ' ICON_DEPO

            ' Icon Port
            If ResID = "ICON_PORT" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconPortOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconPortOrange = Nothing
                End Try
            End If               ' ICON_PORT

            ' Icon City
            If ResID = "ICON_CITY" Then
                ' ICON_CITY, ICON_TOWN and ICON_VILLAGE are tested in separate blocks and fill
                ' separate fields. A bundle lacking one of them leaves just that one field
                ' unchanged.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconCityOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconCityOrange = Nothing
                End Try
            End If               ' ICON_CITY

            ' Icon Town
            If ResID = "ICON_TOWN" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconTownOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconTownOrange = Nothing
                End Try
            End If               ' ICON_TOWN

            ' Icon Village
            If ResID = "ICON_VILLAGE" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconVillageOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconVillageOrange = Nothing
                End Try
            End If               ' ICON_VILLAGE

            ' Icon Intersection
            If ResID = "ICON_GEOPOINT" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_GEOPOINT fills IconIntersectionOrange.
                            IconIntersectionOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconIntersectionOrange = Nothing
                End Try
            End If               ' ICON_GEOPOINT

            ' Icon Nav Beacon
            If ResID = "ICON_NAVBEACON" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_NAVBEACON fills IconNavBeaconOrange.
                            IconNavBeaconOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconNavBeaconOrange = Nothing
                End Try
            End If               ' ICON_NAVBEACON

            ' Icon FixedWing
            If ResID = "ICON_FIXED_WING" Then
                ' No other block in the loop assigns IconSquadronOrange. Code that draws this
                ' field therefore depends only on an ICON_FIXED_WING entry being found.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_FIXED_WING is stored as IconSquadronOrange, not under a
                            ' fixed-wing name.
                            IconSquadronOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconSquadronOrange = Nothing
                End Try
            End If               ' ICON_FIXED_WING

            ' Icon AirDefence
            If ResID = "ICON_AIRDEFENSE" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' The id is spelled AIRDEFENSE, but the field is IconAirDefenceOrange.
                            IconAirDefenceOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconAirDefenceOrange = Nothing
                End Try
            End If               ' ICON_AIRDEFENSE

            ' Icon AirMobile
            If ResID = "ICON_AIRMOBINFANT" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_AIRMOBINFANT fills IconAirMobileOrange.
                            IconAirMobileOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconAirMobileOrange = Nothing
                End Try
            End If               ' ICON_AIRMOBINFANT

            ' Icon Armor
            If ResID = "ICON_ARMOR" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconArmorOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconArmorOrange = Nothing
                End Try
            End If               ' ICON_ARMOR

            ' Icon ArmCav
            If ResID = "ICON_ARMCAV" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_ARMCAV fills IconArmorCavOrange.
                            IconArmorCavOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconArmorCavOrange = Nothing
                End Try
            End If               ' ICON_ARMCAV

            ' Icon Engineer
            If ResID = "ICON_ENGINEER" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconEngineerOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconEngineerOrange = Nothing
                End Try
            End If               ' ICON_ENGINEER

            ' Icon HQ
            If ResID = "ICON_HQ" Then
                ' ICON_HQ is the shortest id tested, at seven characters. The whole-string match
                ' still means only an id of exactly that text enters here.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconHqOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconHqOrange = Nothing
                End Try
            End If               ' ICON_HQ

            ' Icon Infantry
            If ResID = "ICON_INFANTRY" Then
                ' ICON_INFANTRY, ICON_MECINFANTRY and ICON_AIRMOBINFANT all contain INFANT, but
                ' each has to match in full. Each one fills only its own field.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconInfantryOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconInfantryOrange = Nothing
                End Try
            End If               ' ICON_INFANTRY

            ' Icon MechInfantry
            If ResID = "ICON_MECINFANTRY" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_MECINFANTRY fills IconMechInfantryOrange.
                            IconMechInfantryOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconMechInfantryOrange = Nothing
                End Try
            End If               ' ICON_MECINFANTRY

            ' Icon MultiRocket
            If ResID = "ICON_MULTIROCKET" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconMultiRocketOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconMultiRocketOrange = Nothing
                End Try
            End If               ' ICON_MULTIROCKET

            ' Icon Missile
            If ResID = "ICON_SURFACEMISS" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_SURFACEMISS fills IconMissileOrange.
                            IconMissileOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconMissileOrange = Nothing
                End Try
            End If               ' ICON_SURFACEMISS

            ' Icon Special Arty
            If ResID = "ICON_SPARTIL" Then
                ' ICON_SPARTIL and ICON_FIXARTIL both end in ARTIL, and ICON_TOWEDART is spelled
                ' differently again. Each of the three fills its own field.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_SPARTIL fills IconSpArtOrange.
                            IconSpArtOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconSpArtOrange = Nothing
                End Try
            End If               ' ICON_SPARTIL

            ' Icon Towed Art
            If ResID = "ICON_TOWEDART" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconTowedArtOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconTowedArtOrange = Nothing
                End Try
            End If               ' ICON_TOWEDART

            ' Icon Carrier
            If ResID = "ICON_CARRIER" Then
                ' The remaining blocks, from ICON_CARRIER through ICON_TANKER, follow the same
                ' read, key and store steps. They differ only in the id tested and the field
                ' filled.
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconCarrierOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconCarrierOrange = Nothing
                End Try
            End If               ' ICON_CARRIER

            ' Icon Cruiser
            If ResID = "ICON_CRUISER" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconCruiserOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconCruiserOrange = Nothing
                End Try
            End If               ' ICON_CRUISER

            ' Icon Destroyer
            If ResID = "ICON_DESTROYER" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconDestroyerOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconDestroyerOrange = Nothing
                End Try
            End If               ' ICON_DESTROYER

            ' Icon Frigate
            If ResID = "ICON_FRIGATE" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            IconFrigateOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconFrigateOrange = Nothing
                End Try
            End If               ' ICON_FRIGATE

            ' Icon PTBoat
            If ResID = "ICON_PTBOAT" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_PTBOAT fills IconPtBoatOrange.
                            IconPtBoatOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconPtBoatOrange = Nothing
                End Try
            End If               ' Icon PTBoat

            ' Icon Supply
            If ResID = "ICON_SUPPLYSHIP" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' ICON_SUPPLYSHIP fills IconSupplyOrange.
                            IconSupplyOrange = FlagImage
                    End Select
                Catch ex As Exception
                    IconSupplyOrange = Nothing
                End Try
            End If               ' ICON_SUPPLYSHIP

            ' Icon Tanker
            If ResID = "ICON_TANKER" Then
                index = i
                Try
                    Select Case myF4ReadBundle.GetResourceType(index)
                        Case BMSUtils.BMSUtils.Resources.F4ResourceType.IMAGE
                            Dim FlagImage As Bitmap = myF4ReadBundle.GetImageResource(index)

                            Dim newcolor As Color = Color.FromArgb(0, 248, 0, 248)
                            FlagImage.MakeTransparent(newcolor)

                            ' This is the last test for each resource. After it the loop moves to
                            ' the next index, and after the final index the method returns without
                            ' resetting or disposing anything.
                            IconTankerOrange = FlagImage
                    End Select
                Catch ex As Exception
                    ' Each per-block Catch absorbs failures for one resource. Only the calls
                    ' outside these Try statements, such as Load and GetResourceID, can end the
                    ' method with an exception.
                    IconTankerOrange = Nothing
                End Try
            End If               ' ICON_TANKER

        Next
    End Sub

End Class
