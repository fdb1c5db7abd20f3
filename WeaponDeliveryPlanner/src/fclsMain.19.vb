Option Compare Binary
Option Explicit On

Imports BMSUtils.BMSUtils
Imports BMSUtils.BMSUtils.Resources
Imports NETGeographicLib
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports BmsLocation.Resources
Imports WeaponDeliveryPlanner.DatabaseLocation
Imports Un4seen.Bass


Partial Public Class fclsMain
    Inherits Form

#Region "Arrays"

    'F4 Images
    Private Sub ReadImageIds()
        Dim strfile As String

        ' ReDim to -1 leaves an empty array of length 0, so a missing file yields no entries
        ' rather than ones left from an earlier call, and the growth below can always use Length
        ' as the next index.
        ReDim ImageIds(-1)

        ' The art folder copy is tried first; forward slashes are turned into backslashes so both
        ' separators in artdir give the same path.
        strfile = artdir & "main\imageids.id"
        strfile = strfile.Replace("/", "\")
        If File.Exists(strfile) = False Then
            ' Only the AF install keeps art directly under the Falcon folder; F4, FreeFalcon and
            ' any other type all fall back to data\art\main.
            If FalconVer = FalconType.F4 Then
                strfile = strFalconDir & "\data\art\main\imageids.id"
            ElseIf FalconVer = FalconType.AF Then
                strfile = strFalconDir & "\art\main\imageids.id"
            ElseIf FalconVer = FalconType.FreeFalcon Then
                strfile = strFalconDir & "\data\art\main\imageids.id"
            Else
                strfile = strFalconDir & "\data\art\main\imageids.id"
            End If
        End If

        If IO.File.Exists(strfile) = True Then
            Dim fsCtsLoad As New FileStream(strfile, FileMode.Open, FileAccess.Read)
            Dim FStreamCtsLoad As New StreamReader(fsCtsLoad)
            Dim strdum As String

            Dim TabChar As Char = vbTab
            Dim SpaceChar As Char = " "

            ' Each line is read as "name id"; any tokens after the second are ignored.
            While Not FStreamCtsLoad.EndOfStream
                strdum = FStreamCtsLoad.ReadLine
                ' Tabs become spaces so tab- and space-separated columns split the same way.
                strdum = strdum.Replace(TabChar, SpaceChar)
                strdum = strdum.Replace(vbTab, " ")
                strdum = Trim(strdum)
                Dim strline() As String, cnt1 As Integer
                ' Each pass halves every run of spaces, so eleven passes reduce runs of up to
                ' about two thousand spaces to one before the split.
                For cnt1 = 0 To 10
                    strdum = strdum.Replace("  ", " ")
                Next
                strline = Split(strdum, " ")
                ' Lines with fewer than two tokens, or whose second token is not numeric (headers,
                ' comments), are skipped. For example "MAIN_SCREEN 1001" adds Name MAIN_SCREEN
                ' with ID 1001; a value such as 12.6 passes IsNumeric and CInt rounds it to 13.
                If strline.Length > 1 Then
                    If IsNumeric(strline(1)) = True Then
                        ' The array grows by one per accepted line, so duplicate names are kept as
                        ' separate entries in file order.
                        ReDim Preserve ImageIds(ImageIds.Length)
                        ImageIds(ImageIds.Length - 1).Name = strline(0)
                        ImageIds(ImageIds.Length - 1).ID = CInt(strline(1))
                    End If
                End If
            End While
        Else
            ' A missing file is reported but not treated as an error; ImageIds stays empty.
            MessageBox.Show("Could not find file: imageids.id", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    'Icons
    Private Sub LoadIconBlue()
        ' Reads every image in bludark.idx into IconsBlue, each paired with its resource ID as
        ' Name. Nothing runs until blnLoaded is set.
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        ' Ensures artdir ends in a backslash before "resource\" is appended; a Nothing artdir
        ' yields just "\".
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\bludark.idx"
        ' The art folder copy wins; otherwise the standard data\art\resource folder under the
        ' Falcon install is tried, and if neither exists the method returns with IconsBlue
        ' unchanged.
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\bludark.idx"
        End If
        If System.IO.File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        ' NumResources is turned into the last index, so a bundle with 0 resources makes the loop
        ' run zero times.
        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            ' Each resource has its own Try, so one unreadable entry is skipped and the rest still
            ' load.
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    ' Alpha 0, red 248, green 0, blue 248 is the colour key handed to
                    ' MakeTransparent for every icon bitmap.
                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        ' The array is not cleared here, so a second call appends another full set
                        ' after the first.
                        If IconsBlue Is Nothing Then
                            ReDim Preserve IconsBlue(0)
                        Else
                            ReDim Preserve IconsBlue(IconsBlue.Length)
                        End If
                        IconsBlue(IconsBlue.Length - 1).Icon = bmp
                        IconsBlue(IconsBlue.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading brndark.idx into IconsBrown.
    ''' </summary>
    Private Sub LoadIconBrown()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\brndark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\brndark.idx"
        End If

        If System.IO.File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsBrown Is Nothing Then
                            ReDim Preserve IconsBrown(0)
                        Else
                            ReDim Preserve IconsBrown(IconsBrown.Length)
                        End If
                        IconsBrown(IconsBrown.Length - 1).Icon = bmp
                        IconsBrown(IconsBrown.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading grydark.idx into IconsGray.
    ''' </summary>
    Private Sub LoadIconGray()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\grydark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\grydark.idx"
        End If

        If System.IO.File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsGray Is Nothing Then
                            ReDim Preserve IconsGray(0)
                        Else
                            ReDim Preserve IconsGray(IconsGray.Length)
                        End If
                        IconsGray(IconsGray.Length - 1).Icon = bmp
                        IconsGray(IconsGray.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading grndark.idx into IconsGreen.
    ''' </summary>
    Private Sub LoadIconGreen()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\grndark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\grndark.idx"
        End If

        If File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsGreen Is Nothing Then
                            ReDim Preserve IconsGreen(0)
                        Else
                            ReDim Preserve IconsGreen(IconsGreen.Length)
                        End If
                        IconsGreen(IconsGreen.Length - 1).Icon = bmp
                        IconsGreen(IconsGreen.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading orndark.idx into IconsOrange.
    ''' </summary>
    Private Sub LoadIconOrange()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\orndark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\orndark.idx"
        End If

        If File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsOrange Is Nothing Then
                            ReDim Preserve IconsOrange(0)
                        Else
                            ReDim Preserve IconsOrange(IconsOrange.Length)
                        End If
                        IconsOrange(IconsOrange.Length - 1).Icon = bmp
                        IconsOrange(IconsOrange.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading reddark.idx into IconsRed.
    ''' </summary>
    Private Sub LoadIconRed()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\reddark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\reddark.idx"
        End If

        If File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsRed Is Nothing Then
                            ReDim Preserve IconsRed(0)
                        Else
                            ReDim Preserve IconsRed(IconsRed.Length)
                        End If
                        IconsRed(IconsRed.Length - 1).Icon = bmp
                        IconsRed(IconsRed.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading whtdark.idx into IconsWhite.
    ''' </summary>
    Private Sub LoadIconWhite()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\whtdark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\whtdark.idx"
        End If

        If File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsWhite Is Nothing Then
                            ReDim Preserve IconsWhite(0)
                        Else
                            ReDim Preserve IconsWhite(IconsWhite.Length)
                        End If
                        IconsWhite(IconsWhite.Length - 1).Icon = bmp
                        IconsWhite(IconsWhite.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Same steps as LoadIconBlue, reading ylwdark.idx into IconsYellow.
    ''' </summary>
    Private Sub LoadIconYellow()
        If blnLoaded = False Then Exit Sub

        Dim strPathDir As String = artdir
        If If(strPathDir IsNot Nothing, Mid(strPathDir, strPathDir.Length, 1), "") <> "\" Then
            strPathDir = strPathDir & "\"
        End If

        Dim strFileIdxToRead As String = strPathDir & "resource\ylwdark.idx"
        If File.Exists(strFileIdxToRead) = False Then
            strFileIdxToRead = strFalconDir & "\data\art\resource\ylwdark.idx"
        End If

        If File.Exists(strFileIdxToRead) = False Then Exit Sub

        Dim ResReader As New F4ResourceBundleReader
        ResReader.Load(strFileIdxToRead)

        Dim intNumResources As Integer = ResReader.NumResources() - 1

        For intIconID As Integer = 0 To intNumResources
            Try
                If ResReader.GetResourceType(intIconID) = F4ResourceType.Image Then
                    Dim bmp As Bitmap = ResReader.GetImageResource(intIconID)

                    Dim ColorTrans As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 248, 0, 248)

                    bmp.MakeTransparent(ColorTrans)

                    If Not bmp Is Nothing Then
                        If IconsYellow Is Nothing Then
                            ReDim Preserve IconsYellow(0)
                        Else
                            ReDim Preserve IconsYellow(IconsYellow.Length)
                        End If
                        IconsYellow(IconsYellow.Length - 1).Icon = bmp
                        IconsYellow(IconsYellow.Length - 1).Name = ResReader.GetResourceID(intIconID)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs DdsToBmp.exe from the program folder to convert one DDS file into
    ''' ProgramPath\Textures\&lt;theater name of CampaignTable(0)&gt;. It returns False only when
    ''' the process cannot be started; the converter's exit code is not read, so True does not show
    ''' that the output file exists.
    ''' </summary>
    Public Function GetDDSTexture(DdsFile As String) As Boolean
        Dim strDecoderFile As String = IO.Path.Combine(ProgramPath, "DdsToBmp.exe")
        Dim strCommand As String

        ' The converter takes the folder and the bare file name separately, so the extension is
        ' dropped here.
        Dim strFileName As String = IO.Path.GetFileNameWithoutExtension(DdsFile)
        Dim strFileDir As String = IO.Path.GetDirectoryName(DdsFile)
        ' Doubled backslashes are collapsed everywhere but at the first character, so a leading
        ' "\\" of a network path survives.
        strFileDir = strFileDir.Substring(0, 1) & strFileDir.Substring(1).Replace("\\", "\")
        ' Spaces become %20 so a folder such as "Falcon BMS" stays one token in the argument
        ' string.
        strFileDir = strFileDir.Replace(" ", "%20")
        Dim strOutDir As String = IO.Path.Combine(ProgramPath, "Textures", CampaignTable(0).TheaterName) & "\"
        ' The unescaped copy is the real folder path used to create the directory; only the
        ' argument form carries %20.
        Dim strOutDirNoSpace As String = strOutDir

        strOutDir = strOutDir.Replace(" ", "%20")

        ' strOutDir ends in "\", so GetDirectoryName inside CheckForDir returns the
        ' Textures\<theater> folder itself, and that whole folder is created.
        CheckForDir(strOutDirNoSpace)

        ' Mono reads each "\" in the argument string as an escape, so the folders above are built by
        ' Path, with the system separator, and none ends in "\" before the next switch (DdsToBmp adds the "\").
        strCommand = "-texdir " & strFileDir.TrimEnd("\"c) & " -outputdir " & strOutDir.TrimEnd("\"c) & " -filename " & strFileName
        Dim _ProgramStart As New System.Diagnostics.ProcessStartInfo
        _ProgramStart.FileName = strDecoderFile
        _ProgramStart.Arguments = strCommand
        _ProgramStart.UseShellExecute = False
        _ProgramStart.WindowStyle = ProcessWindowStyle.Normal
        Try
            ' The caller reads the .bmp right after this returns, so wait for the converter.
            Process.Start(_ProgramStart).WaitForExit()
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Creates the parent folder of fName, including any missing intermediate folders. A bare file
    ''' name gives an empty folder name and nothing is created.
    ''' </summary>
    Public Sub CheckForDir(fName As String)
        Dim DirName As String = System.IO.Path.GetDirectoryName(fName)
        If DirName <> "" Then
            If System.IO.Directory.Exists(DirName) = False Then
                System.IO.Directory.CreateDirectory(DirName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the colour and white map PNGs for the selected theater and loads them into bitThrMap
    ''' and bitThrMapWhite, enlarging 2048-pixel maps to 4096 when large maps are on. MapName is
    ''' left holding the path chosen for the colour map.
    ''' </summary>
    Public Sub LoadMap()
        ' Stays 1, so the first branch of each intIsWAF test below is the one taken.
        Dim intIsWAF As Integer = 1
        Dim strPath As String = "", strPathDirWhite As String = ""
        Dim strTheaterPathDir As String
        Dim strDummyTheater As String = CStr(tscTheater.SelectedItem)

        ' The theater folder uses the selected name as shown, spaces included.
        strTheaterPathDir = DatabasePath & strDummyTheater & "\"
        strDummyTheater = strDummyTheater.Replace(" ", "")
        strDummyTheater = StrConv(strDummyTheater, VbStrConv.ProperCase)

        ' The four built-in theater years share the bundled Balkans or Korea images in
        ' ProgramPath\Map.
        If tscTheater.SelectedItem = "Balkans2005" Then
            MapName = ProgramPath & "\Map\BalkansMap.png"
            strPathDirWhite = ProgramPath & "\Map\BalkansWhite.png"
        ElseIf tscTheater.SelectedItem = "Balkans2010" Then
            MapName = ProgramPath & "\Map\BalkansMap.png"
            strPathDirWhite = ProgramPath & "\Map\BalkansWhite.png"
        ElseIf tscTheater.SelectedItem = "Korea2005" Then
            MapName = ProgramPath & "\Map\KoreaMap.png"
            strPathDirWhite = ProgramPath & "\Map\KoreaWhite.png"
        ElseIf tscTheater.SelectedItem = "Korea2010" Then
            MapName = ProgramPath & "\Map\KoreaMap.png"
            strPathDirWhite = ProgramPath & "\Map\KoreaWhite.png"
        Else
            ' Other theaters take the map name from the theater table; with spaces removed, a name
            ' "Ops Area" looks for OpsAreaMap.png and OpsAreaWhite.png in the theater folder, then
            ' in ProgramPath\Map.
            Dim strFixedname As String = L.FixName(New String(TheaterTable(intTheaterRow).Map))
            strFixedname = strFixedname.Replace(" ", "")
            MapName = strTheaterPathDir & strFixedname & "Map.png"
            strPathDirWhite = strTheaterPathDir & strFixedname & "White.png"
            If File.Exists(MapName) = False Then
                MapName = ProgramPath & "\Map\" & strFixedname & "Map.png"
            End If
            If File.Exists(strPathDirWhite) = False Then
                strPathDirWhite = ProgramPath & "\Map\" & strFixedname & "White.png"
            End If
        End If

        ' Either image falls back to Empty.png, so the message below shows only when Empty.png is
        ' missing as well.
        If System.IO.File.Exists(MapName) = False Then
            MapName = ProgramPath & "\Map\Empty.png"
        End If
        If System.IO.File.Exists(strPathDirWhite) = False Then
            strPathDirWhite = ProgramPath & "\Map\Empty.png"
        End If

        If intIsWAF = 1 Then
            If System.IO.File.Exists(MapName) = False Then
                MessageBox.Show("No Map found for this theather..." & vbCrLf & MapName)
                strPath = ProgramPath & "\Map\Empty.png"
                If System.IO.File.Exists(strPath) = False Then
                    Dim strName As String = strPath
                    ' A black picMapW by picMapH image is saved as Empty.png so the load right
                    ' after finds a file; picMapW and picMapH are the sizes Draw last set.
                    Dim b As New Bitmap(picMapW, picMapH, PixelFormat.Format32bppRgb)
                    Dim g As Graphics = System.Drawing.Graphics.FromImage(b)

                    g.FillRectangle(New System.Drawing.SolidBrush(System.Drawing.Color.Black), _
                                    New Rectangle(0, 0, picMapW, picMapH))

                    b.Save(strName)
                    b.Dispose()
                End If
            Else
                strPath = MapName
            End If
        Else
            strPath = ProgramPath & "\Map\Empty.png"
            If System.IO.File.Exists(strPath) = False Then
                Dim strName As String = strPath
                Dim b As New Bitmap(picMapW, picMapH, PixelFormat.Format32bppRgb)
                Dim g As Graphics = System.Drawing.Graphics.FromImage(b)

                g.FillRectangle(New System.Drawing.SolidBrush(System.Drawing.Color.White), _
                                New Rectangle(0, 0, picMapW, picMapH))

                b.Save(strName)
                b.Dispose()
            End If
        End If
        ' Read through a stream: GDI+ under Mono takes no backslash path.
        bitThrMap = New System.Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(strPath)))
        ' Only a map exactly 2048 pixels wide is enlarged; ResizeImage keeps the aspect ratio, so
        ' 2048x2048 becomes 4096x4096 and 2048x1024 becomes 4096x2048. Checking chbPreventEnlarge
        ' keeps the original size.
        If blnLargeMap = True AndAlso bitThrMap.Width = 2048 Then
            Dim sz = New Size
            sz.Width = 4096
            sz.Height = 4096
            If chbPreventEnlarge.Checked = False Then
                bitThrMap = ResizeImage(bitThrMap, sz)
            End If
        End If


        ' Same choice for the white map: its own file if present, else Empty.png, created black if
        ' missing.
        If intIsWAF = 1 Then
            If System.IO.File.Exists(strPathDirWhite) = False Then
                MessageBox.Show("No Map found for this theather..." & vbCrLf & strPathDirWhite)
                strPath = ProgramPath & "\Map\Empty.png"
                If System.IO.File.Exists(strPath) = False Then
                    Dim strName As String = strPath
                    Dim b As New Bitmap(picMapW, picMapH, PixelFormat.Format32bppRgb)
                    Dim g As Graphics = System.Drawing.Graphics.FromImage(b)

                    g.FillRectangle(New System.Drawing.SolidBrush(System.Drawing.Color.Black), _
                                    New Rectangle(0, 0, picMapW, picMapH))

                    b.Save(strName)
                    b.Dispose()
                End If
            Else
                strPath = strPathDirWhite
            End If
        Else
            strPath = ProgramPath & "\Map\Empty.png"
            If System.IO.File.Exists(strPath) = False Then
                Dim strName As String = strPath
                Dim b As New Bitmap(picMapW, picMapH, PixelFormat.Format32bppRgb)
                Dim g As Graphics = System.Drawing.Graphics.FromImage(b)

                g.FillRectangle(New System.Drawing.SolidBrush(System.Drawing.Color.White), _
                                New Rectangle(0, 0, picMapW, picMapH))

                b.Save(strName)
                b.Dispose()
            End If
        End If
        bitThrMapWhite = New System.Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(strPath)))
        ' The white map follows the same enlargement rule on its own width, so the two bitmaps can
        ' end up at different sizes.
        If blnLargeMap = True AndAlso bitThrMapWhite.Width = 2048 Then
            Dim sz = New Size
            sz.Width = 4096
            sz.Height = 4096
            If chbPreventEnlarge.Checked = False Then
                bitThrMapWhite = ResizeImage(bitThrMapWhite, sz)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns a new bitmap drawn with bicubic filtering; the source image is not disposed. With
    ''' preserveAspectRatio the smaller of the two scale ratios is used, so the result fits inside
    ''' size: 2048x1024 into 4096x4096 gives ratios 2 and 4, uses 2, and yields 4096x2048.
    ''' </summary>
    Public Function ResizeImage(ByVal image As Image, size As Size, Optional preserveAspectRatio As Boolean = True) As Image
        Dim newWidth As Integer
        Dim newHeight As Integer
        ' Nothing is passed straight back, so callers get Nothing rather than an exception.
        If image Is Nothing Then Return image
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height

            Dim percentWidth As Single = CSng(size.Width) / CSng(originalWidth)
            Dim percentHeight As Single = CSng(size.Height) / CSng(originalHeight)
            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
            newWidth = CInt((originalWidth * percent))
            newHeight = CInt((originalHeight * percent))
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        ' Very small scales can round to 0, and a Bitmap needs at least 1x1, so both sides are
        ' raised to 1.
        If newHeight <= 0 Then newHeight = 1
        If newWidth <= 0 Then newWidth = 1
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Renders the map view from the selected base map plus every enabled overlay and shows it in
    ''' cntMap. It returns early until loading and theaters are ready, while a flight is being
    ''' selected, and when the map is not the active selection unless DrawAnyway is True.
    ''' </summary>
    Public Sub Draw(DrawAnyway As Boolean)
        If blnLoaded = False Then Exit Sub
        If blnTheaters = False Then Exit Sub
        If blnSelectingFlight = True Then Exit Sub
        If strSelectionFlag <> "MAP" AndAlso DrawAnyway = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        'Take the size of the selected map
        If chbWhiteMap.Checked = True Then
            picMapH = bitThrMapWhite.Height
            picMapW = bitThrMapWhite.Width
        Else
            picMapH = bitThrMap.Height
            picMapW = bitThrMap.Width
        End If


        If blnLargeThr = True Then
            CampH = 6717399
        End If

        'adjust map size

        If CampH = 0 Then
            FeetPerPixel = 3358699.5 / picMapH
        Else
            FeetPerPixel = CampH / picMapH
        End If

        ' The whole base map is cloned as 32-bit RGB, so overlays are drawn on a copy and
        ' bitThrMap and bitThrMapWhite stay untouched between draws.
        Dim cropRect As New Rectangle(0, 0, picMapW, picMapH)
        Dim srcImage As Bitmap
        If chbWhiteMap.Checked = True Then
            srcImage = bitThrMapWhite.Clone(cropRect, Imaging.PixelFormat.Format32bppRgb)
        Else
            srcImage = bitThrMap.Clone(cropRect, Imaging.PixelFormat.Format32bppRgb)
        End If
        Dim target As Bitmap = New Bitmap(srcImage, picMapW, picMapH)
        Dim g As Graphics = Graphics.FromImage(target)

        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        ' The legend labels are reset to their fixed colours on every draw.
        lblColorSearch.BackColor = System.Drawing.Color.Purple
        lblColorThread.BackColor = System.Drawing.Color.Yellow
        lblColorDtc.BackColor = System.Drawing.Color.Red
        lblColorNoRad.BackColor = System.Drawing.Color.Green
        lblColorOwnSide.BackColor = System.Drawing.Color.Blue
        lblColorJstar.BackColor = System.Drawing.Color.Magenta

        'Draw Grids
        If blnGrid = True Then
            ' Each overlay takes the current bitmap and its result replaces target, so each later
            ' call works on the output of the ones before it.
            target = DrawMapGrid(target)
        End If

        'BullsEYE
        If chbBullsEye.Checked = True Then
            target = DrawMapBullseye(target)
        End If

        'Draw Airports
        If chbApt.Checked = True Then
            target = DrawMapAirports(target)
        End If

        If chbAirstrips.Checked = True Then
            target = DrawMapAirstrips(target)
        End If

        'Draw Vortac
        If chbShowVortac.Checked = True Then
            target = DrawMapVortac(target)
        End If

        'Draw Tanker
        If chbTankers.Checked = True Then
            target = DrawMapTankerTracks(target)
        End If

        'Draw Jstar
        If blnJstarActive = True Then
            target = DrawMapJstarTracks(target)
        End If

        'Draw Source and Target
        If chbLine.Checked = True Then
            target = DrawMapLine(target)
        End If

        'Draw PPT
        Recon()

        If chbPPT.Checked = True Then
            ' SAMsNew runs just before the PPT overlay, and only when that overlay is enabled.
            SAMsNew()
            target = DrawMapPpt(target)
        End If

        'Draw STPTs
        If chbElm1.Checked = True Or chbElm2.Checked = True Or chbElm3.Checked = True Or chbElm4.Checked = True Or chbElm5.Checked = True Then
            target = DrawMapStptPackage(target)
        End If

        If blnSTPT = True Then
            target = DrawMapStpt(target)
            ' Track distances are added only with the steerpoint layer, after it.
            If chbTrkDist.Checked = True Then
                target = DrawMapTrkDist(target)
            End If
        End If

        'Draw Offsets
        If chbNavOffsets.Checked = True Then
            target = DrawMapNavOffsets(target)
        End If

        If blnVersion Then
            ' ZoomLimit is the factor that makes the map exactly fill the control's width: a
            ' 1024-pixel control and a 4096-pixel map give 0.25, so MapZoom 2 shows the map at
            ' 0.5.
            ZoomLimit = cntMap.Width / target.Width
        Else
            ZoomLimit = cntMap.Width / target.Width
        End If

        ' MapZoom below 1 is raised to 1, so the view never shrinks past fit-to-width.
        If MapZoom < 1 Then
            MapZoom = 1
        End If
        cntMap.Image = target
        cntMap.ZoomFactor = MapZoom * ZoomLimit
        ' MapPoint restores the previous pan position on the new image.
        cntMap.Origin = MapPoint
        g.Dispose()
        srcImage.Dispose()
        target.Dispose()
        ' Each draw builds several full-size bitmaps, so a collection is forced before the cursor
        ' is restored.
        GC.Collect()

        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
