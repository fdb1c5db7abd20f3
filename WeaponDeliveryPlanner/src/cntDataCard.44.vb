' Renders the mission briefing and the kneeboard textures from the control's current fields and
' saves them as image files. CreateJpgBriefing draws the briefing text onto a copy of the briefing
' panel background and pairs it with the weather list image in a bitmap twice as wide.
' KneeboardOld and KneeboardMulti show a page-selection dialog, then hand the chosen page numbers
' to UpdateKneeboard, UpdateKneeboardM2K or UpdateKneeboardMulti. Each of these fetches the
' selected page bitmaps, resizes them into fixed slots on a base image and writes the result with
' SaveBitmap. GetOrigLeft and GetOrigRight supply the theater's plain card images, falling back to
' Korea when no theater is chosen.
Imports WeaponDeliveryPlanner.Win32
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports DevIL.DevIL

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region " Creating Datacards "

    ''' <summary>
    ''' Returns a new bitmap that the caller owns and must dispose. The left half is the filled
    ''' briefing and the right half is CreateWeatherList's image, if that returns one. Text is drawn
    ''' on a copy of the panel background, so the panel's own image is not changed.
    ''' </summary>
    Public Function CreateJpgBriefing() As Bitmap
        Dim Font As New Font("Arial", 12, FontStyle.Regular)
        Dim Bit As Bitmap = New Bitmap(pnlBrief.BackgroundImage)
        Dim MemGraph As Graphics = Graphics.FromImage(Bit)
        Dim Format As New StringFormat
        Format.Alignment = StringAlignment.Far
        Dim BlackBrush As SolidBrush = New SolidBrush(Color.Black)
        Dim RedBrush As SolidBrush = New SolidBrush(Color.Red)

        ' YOfsText (28) separates header rows and situation lines, YOfs (24) the denser intel,
        ' objective and note lines, and YOfsInfo (30) skips a section title. The three header
        ' columns start at x 132, 470 and 680; XBorder is the start of full-width lines.
        Dim YOfsInfo As Integer = 30
        Dim YOfsText As Integer = 28
        Dim YOfs As Integer = 24
        Dim XBorder As Integer = 4
        Dim XOfs As Integer = 132
        Dim XOfs2 As Integer = 470
        Dim XOfs3 As Integer = 680
        Dim YPos As Integer = 32

        'Left Paper
        MemGraph.DrawString(lblBrfMission.Text, Font, BlackBrush, XOfs, YPos) '32
        MemGraph.DrawString(lblBrfPackage.Text, Font, BlackBrush, XOfs2, YPos) '32
        MemGraph.DrawString(lblBrfCallsign.Text, Font, BlackBrush, XOfs3, YPos) '32

        ' Rows advance from fixed positions only, so the header rows land at y 32, 60, 88 and 116.
        ' Text longer than its slot is not wrapped or clipped by this code.
        YPos = YPos + YOfsText 'Header
        MemGraph.DrawString(lblBrfAirbase.Text, Font, BlackBrush, XOfs, YPos) '60
        MemGraph.DrawString(lblBrfAircraft.Text, Font, BlackBrush, XOfs2, YPos) '60
        MemGraph.DrawString(lblBrfSquad.Text, Font, BlackBrush, XOfs3, YPos) '60

        YPos = YPos + YOfsText 'Header
        MemGraph.DrawString(txtBrfDescription.Text, Font, BlackBrush, XOfs, YPos) '88

        YPos = YPos + YOfsText 'Your Task
        MemGraph.DrawString(txtBrfYourTask.Text, Font, BlackBrush, XOfs, YPos)
        MemGraph.DrawString(lblBrfTakeOff.Text, Font, BlackBrush, XOfs2, YPos)
        MemGraph.DrawString(lblBrfTot.Text, Font, BlackBrush, XOfs3, YPos)

        YPos = YPos + YOfsText 'Header

        MemGraph.DrawString(txtBrfYourDescription.Text, Font, BlackBrush, XOfs, YPos)

        YPos = YPos + YOfsText 'Situation
        YPos = YPos + YOfsText
        MemGraph.DrawString(txtBrfSituation1.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfsText
        MemGraph.DrawString(txtBrfSituation2.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfsText
        MemGraph.DrawString(txtBrfSituation3.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfsText
        MemGraph.DrawString(txtBrfSituation4.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfSituation5.Text, Font, BlackBrush, XBorder, YPos)

        ' The title step (30) plus one YOfs puts the first intel line at 308 + 30 + 24 = 362. The
        ' nine lines then run 24 apart, ending at 554.
        YPos = YPos + YOfsInfo 'Intelligence
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel1.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel2.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel3.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel4.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel5.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel6.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel7.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel8.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfIntel9.Text, Font, BlackBrush, XBorder, YPos)

        YPos = YPos + YOfsInfo 'Objectives
        ' The extra 6 pixels align the objectives with the background's ruled area: 554 + 30 + 6 +
        ' 24 gives 614 for the first objective and 830 for the tenth.
        YPos = YPos + 6
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective1.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective2.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective3.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective4.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective5.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective6.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective7.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective8.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective9.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfObjective10.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfsInfo 'Notes
        ' The extra 9 pixels work the same way for notes: 830 + 30 + 9 + 24 gives 893 for the
        ' first note, and the twelfth lands at 1157.
        YPos = YPos + 9
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes1.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes2.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes3.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes4.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes5.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes6.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes7.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes8.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes9.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes10.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes11.Text, Font, BlackBrush, XBorder, YPos)
        YPos = YPos + YOfs
        MemGraph.DrawString(txtBrfNotes12.Text, Font, BlackBrush, XBorder, YPos)

        ' The composite is exactly two backgrounds wide and one high. Where no weather image is
        ' drawn, the right half keeps the new bitmap's default transparent pixels.
        Dim TotBit As Bitmap = New Bitmap(pnlBrief.BackgroundImage.Width * 2, pnlBrief.BackgroundImage.Height)
        Dim TotGraph As Graphics = Graphics.FromImage(TotBit)

        Dim Bit2 As Bitmap = CreateWeatherList()
        ' The destination is one pixel wider and taller than the half, so the stretched briefing
        ' reaches the edges without a gap.
        TotGraph.DrawImage(Bit, 0, 0, Bit.Width + 1, TotBit.Height + 1)
        If Bit2 IsNot Nothing Then
            ' The total width is even, so PosX is the background width plus one; an 800-pixel
            ' background gives 801. The weather image is stretched to the same size as the
            ' briefing half, whatever its own size.
            Dim PosX As Integer = CInt(TotBit.Width / 2 + 1)
            TotGraph.DrawImage(Bit2, PosX, 0, Bit.Width + 1, TotBit.Height + 1)
        End If
        ' Every GDI object made here is released, except TotBit, which is returned.
        TotGraph.Dispose()
        MemGraph.Dispose()
        Bit.Dispose()
        If Bit2 IsNot Nothing Then Bit2.Dispose()
        Font.Dispose()
        Format.Dispose()
        BlackBrush.Dispose()
        RedBrush.Dispose()
        Return TotBit

    End Function

    ''' <summary>
    ''' The dialog yields one page index per side, and the same choice is written to two files:
    ''' 8019.dds with the standard layout, then 1988.dds with the Mirage2K layout. fName is not
    ''' declared in this method, so these assignments change state outside it.
    ''' </summary>
    Private Sub KneeboardOld()

        Dim Kneeboard As New fclsKneeboard
        If Kneeboard.ShowDialog() = DialogResult.OK Then
            fName = fclsMain.objectdir & "KoreaObj\" & "8019" & ".dds"
            ' The object directory is preferred. When the file is missing there, the default
            ' object directory's path is used, even if that file does not exist either, and the
            ' save then creates it there.
            If Not File.Exists(fName) Then fName = fclsMain.DefaultObjectdir & "KoreaObj\" & "8019" & ".dds"
            UpdateKneeboard(Kneeboard.BoardLeft, Kneeboard.BoardRight, fName, True)

            fName = fclsMain.objectdir & "KoreaObj\" & "1988" & ".dds"
            If Not File.Exists(fName) Then fName = fclsMain.DefaultObjectdir & "KoreaObj\" & "1988" & ".dds"
            UpdateKneeboardM2K(Kneeboard.BoardLeft, Kneeboard.BoardRight, fName, True)
        End If
        Kneeboard.Dispose()

    End Sub

    ''' <summary>
    ''' The chosen pages are kept in KneeboardLeft and KneeboardRight between calls, so the dialog
    ''' opens with the previous selection.
    ''' </summary>
    Private Sub KneeboardMulti()
        Dim Kneeboard As New fclsKneeboardMulti
        Kneeboard.LastFile = KneeboardLastFile

        ' UpdateKneeboardMulti builds 16 textures, so each array needs at least 16 entries. ReDim
        ' without Preserve discards any shorter array's entries and starts them from default
        ' values.
        If KneeboardLeft.Length < 16 Then ReDim KneeboardLeft(15)
        If KneeboardRight.Length < 16 Then ReDim KneeboardRight(15)
        ' The arrays are assigned by reference, so the dialog works on the same array objects this
        ' control holds.
        Kneeboard.BoardLeft = KneeboardLeft
        Kneeboard.BoardRight = KneeboardRight
        ' Runway selections travel as index strings; with no selection, the string is "-1".
        Kneeboard.DepRwy = CStr(cboDepRWY.SelectedIndex)
        Kneeboard.ArrRwy = CStr(cboArrRWY.SelectedIndex)
        Kneeboard.AltnRwy = CStr(cboAltnRWY.SelectedIndex)

        If Kneeboard.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            ' Only on OK are the dialog's arrays taken back and all 16 textures rebuilt with a
            ' result message.
            KneeboardLeft = Kneeboard.BoardLeft
            KneeboardRight = Kneeboard.BoardRight
            UpdateKneeboardMulti(KneeboardLeft, KneeboardRight, True)
            Me.Cursor = Cursors.Arrow
        End If

        ' LastFile is copied back whether the dialog was confirmed or cancelled.
        KneeboardLastFile = Kneeboard.LastFile
        Kneeboard.Dispose()
    End Sub

    ''' <summary>
    ''' Composes a two-page kneeboard on DataCards\KneeBoard.dds and saves it to fName. LeftBrd and
    ''' RightBrd use the page numbers 0 to 7. Any other number leaves Bit as Nothing, and that side
    ''' is then not drawn.
    ''' </summary>
    Private Sub UpdateKneeboard(ByVal LeftBrd As Integer, ByVal RightBrd As Integer, ByVal fName As String, ByVal Report As Boolean)

        Dim Kneeboard As Bitmap = Nothing
        Dim Bit As Bitmap = Nothing


        Me.Cursor = Cursors.WaitCursor
        Dim BaseFile As String = fclsMain.ProgramPath & "\DataCards\KneeBoard.dds"

        If Not File.Exists(BaseFile) Then
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Can't find basefile: " & vbNewLine & BaseFile)
            Exit Sub
        End If

        Kneeboard = LoadBitmap(BaseFile)


        If Kneeboard Is Nothing Then
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Base for the KneeBoard NOT loaded!", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim OK As Boolean
        Dim Size As System.Drawing.Size
        Dim KneeboardGraph As Graphics = Graphics.FromImage(Kneeboard)

        ' The two Select blocks differ only in case 0, which takes the theater's left or right
        ' card image.
        Select Case LeftBrd
            Case 0 'Left Datacard		
                Bit = GetOrigLeft()
            Case 1 'Intel
                Bit = GetIntel()
            Case 2 'Weather
                Bit = GetWeather(1)
            Case 3 'DeparturCard
                Bit = GetDataCardLeft()
            Case 4 'RecoveryCard
                Bit = GetDataCardRight()
            Case 5 'View Comm/Waypoint
                Bit = GetCommCardLeft()
            Case 6 'View Comm Card
                Bit = GetCommCardRight()
            Case 7 'Map
                Bit = GetMap()
        End Select
        ' Page 6 gets a larger slot than the others. On the left it is 976x1518 at (32,116),
        ' reaching x 1008 and y 1634. Every other page is 934x1490 at (64,138), reaching x 998 and
        ' y 1628.
        If LeftBrd = 6 Then
            Size.Width = 976 : Size.Height = 1518
            ' If ResizeCard throws, Bit still holds the unresized original, which is then drawn at
            ' its natural size. Resize errors are swallowed, and drawing happens only for a
            ' non-Nothing result.
            Try : Bit = ResizeCard(Bit, Size) : Catch ex As Exception : End Try
            If Not Bit Is Nothing Then KneeboardGraph.DrawImage(Bit, 32, 116) : Bit.Dispose()
        Else
            Size.Width = 934 : Size.Height = 1490
            Try : Bit = ResizeCard(Bit, Size) : Catch ex As Exception : End Try
            If Not Bit Is Nothing Then KneeboardGraph.DrawImage(Bit, 64, 138) : Bit.Dispose()
        End If

        ' Resetting Bit keeps a right-side number outside 0-7 from reusing the already disposed
        ' left bitmap.
        Bit = Nothing
        Select Case RightBrd
            Case 0 'Right Datacard
                Bit = GetOrigRight()
            Case 1 'Intel
                Bit = GetIntel()
            Case 2 'Weather
                Bit = GetWeather(1)
            Case 3 'DeparturCard
                Bit = GetDataCardLeft()
            Case 4 'RecoveryCard
                Bit = GetDataCardRight()
            Case 5 'View Comm/Waypoint
                Bit = GetCommCardLeft()
            Case 6 'View Comm Card
                Bit = GetCommCardRight()
            Case 7 'Map
                Bit = GetMap()
        End Select

        ' On the right, page 6 is 954x1528 at (1049,99), ending at x 2003. Other pages are
        ' 915x1500 at (1080,120), ending at x 1995.
        If RightBrd = 6 Then
            Size.Width = 954 : Size.Height = 1528
            Try : Bit = ResizeCard(Bit, Size) : Catch ex As Exception : End Try
            If Not Bit Is Nothing Then KneeboardGraph.DrawImage(Bit, 1049, 99) : Bit.Dispose()
        Else
            Size.Width = 915 : Size.Height = 1500
            Try : Bit = ResizeCard(Bit, Size) : Catch ex As Exception : End Try
            If Not Bit Is Nothing Then KneeboardGraph.DrawImage(Bit, 1080, 120) : Bit.Dispose()
        End If

        KneeboardGraph.Dispose()
        ' The old file is deleted before saving, so a failed save leaves no kneeboard file at that
        ' path.
        If File.Exists(fName) Then File.Delete(fName)

        ' A False result from SaveBitmap and an exception produce different warnings. When Report
        ' is False, both outcomes are silent.
        Try
            OK = SaveBitmap(fName, Kneeboard)
            If Report Then
                If OK Then
                    MessageBox.Show(fName & " Saved.", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("KneeBoard NOT saved!", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

        Catch ex As Exception
            If Report Then MessageBox.Show("KneeBoard could NOT be saved!", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        ' The early exits above also restore the arrow cursor, so the wait cursor never stays set
        ' after this method returns.
        Kneeboard.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as UpdateKneeboard, but on the Mirage2K.dds base, with one left slot and one right
    ''' slot of different geometry. There is no existence check here, so a missing base file is
    ''' detected only through LoadBitmap returning Nothing.
    ''' </summary>
    Private Sub UpdateKneeboardM2K(ByVal LeftBrd As Integer, ByVal RightBrd As Integer, ByVal fName As String, ByVal Report As Boolean)

        Dim Kneeboard As Bitmap = Nothing
        Dim Bit As Bitmap = Nothing
        Me.Cursor = Cursors.WaitCursor
        Kneeboard = LoadBitmap(fclsMain.ProgramPath & "\DataCards\Mirage2K.dds")
        If Kneeboard Is Nothing Then
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Base for the KneeBoard Mirage2K NOT loaded!", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim OK As Boolean
        Dim Size As System.Drawing.Size
        Dim KneeboardGraph As Graphics = Graphics.FromImage(Kneeboard)

        Select Case LeftBrd
            Case 0 'Left Datacard		
                Bit = GetOrigLeft()
            Case 1 'Intel
                Bit = GetIntel()
            Case 2 'Weather
                Bit = GetWeather(1)
            Case 3 'DeparturCard
                Bit = GetDataCardLeft()
            Case 4 'RecoveryCard
                Bit = GetDataCardRight()
            Case 5 'View Comm/Waypoint
                Bit = GetCommCardLeft()
            Case 6 'View Comm Card
                Bit = GetCommCardRight()
            Case 7 'Map
                Bit = GetMap()
        End Select

        ' The left page is resized to 380x689, then rotated 270 degrees. It therefore lands as a
        ' 689-wide, 380-tall image at (1349,10).
        Size.Width = 380 : Size.Height = 689
        Try : Bit = ResizeCard(Bit, Size) : Catch ex As Exception : End Try
        ' When Bit is Nothing, RotateFlip throws, and the exception is swallowed. The Nothing
        ' check below then skips drawing.
        Try : Bit.RotateFlip(RotateFlipType.Rotate270FlipNone) : Catch ex As Exception : End Try

        If Not Bit Is Nothing Then KneeboardGraph.DrawImage(Bit, 1349, 10) : Bit.Dispose()

        Bit = Nothing
        Select Case RightBrd
            Case 0 'Right Datacard
                Bit = GetOrigRight()
            Case 1 'Intel
                Bit = GetIntel()
            Case 2 'Weather
                Bit = GetWeather(1)
            Case 3 'DeparturCard
                Bit = GetDataCardLeft()
            Case 4 'RecoveryCard
                Bit = GetDataCardRight()
            Case 5 'View Comm/Waypoint
                Bit = GetCommCardLeft()
            Case 6 'View Comm Card
                Bit = GetCommCardRight()
            Case 7 'Map
                Bit = GetMap()
        End Select

        ' The right page is not rotated; it fills 642x908 at (710,1093).
        Size.Width = 642 : Size.Height = 908
        Try : Bit = ResizeCard(Bit, Size) : Catch ex As Exception : End Try

        If Not Bit Is Nothing Then KneeboardGraph.DrawImage(Bit, 710, 1093) : Bit.Dispose()
        KneeboardGraph.Dispose()

        ' Same delete-then-save order and reporting as UpdateKneeboard.
        If File.Exists(fName) Then File.Delete(fName)
        Try
            OK = SaveBitmap(fName, Kneeboard)
            If Report Then
                If OK Then
                    MessageBox.Show(fName & " Saved.", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("KneeBoard NOT saved!", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Catch ex As Exception
            If Report Then MessageBox.Show("KneeBoard could NOT be saved!", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        Kneeboard.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Disposes the input only when ResizeImage returns a different object. This way a bitmap
    ''' passed back unchanged is not disposed under the caller, and a Nothing input is never
    ''' touched.
    ''' </summary>
    Private Function ResizeCard(ByVal Card As Bitmap, ByVal Size As System.Drawing.Size) As Bitmap
        Dim Resized As Bitmap = fclsMain.ResizeImage(Card, Size, False)
        If Card IsNot Nothing AndAlso Resized IsNot Card Then Card.Dispose()
        Return Resized
    End Function

    ''' <summary>
    ''' Writes 16 textures, one per array index x. An existing file serves as the base, and only the
    ''' selected halves are drawn over it; otherwise a fresh white 2048x2048 image is used. Page
    ''' numbers 1 to 18 choose content. 0 and any unlisted value, including the -1 used for missing
    ''' entries, skip that half.
    ''' </summary>
    Private Sub UpdateKneeboardMulti(ByVal LeftBrd() As fclsMain.Kneeboard, ByVal RightBrd() As fclsMain.Kneeboard, ByVal Report As Boolean)
        Dim fName As String
        Dim IsBlank As Boolean
        Dim IsBlank2 As Boolean
        ' File names are BaseKneeboardNr + x, so the 16 passes write 7982.dds through 7997.dds
        ' under threeddatadir\KoreaObj.
        Dim BaseKneeboardNr As Integer = 7982
        Dim AllSaved As Boolean = True

        Me.Cursor = Cursors.WaitCursor
        Dim Picture1 As Integer, Picture2 As Integer

        Dim DepRwyNr As Integer = cboDepRWY.SelectedIndex
        Dim ArrRwyNr As Integer = cboArrRWY.SelectedIndex
        Dim AltnRwyNr As Integer = cboAltnRWY.SelectedIndex

        ' Only runway indexes 0-3 are passed on, and larger ones fall back to 0. A missing
        ' selection (-1) is passed through unchanged.
        If DepRwyNr > 3 Then DepRwyNr = 0
        If ArrRwyNr > 3 Then ArrRwyNr = 0
        If AltnRwyNr > 3 Then AltnRwyNr = 0

        Dim Size As Drawing.Size

        ' The same file name is checked again after drawing, so a texture that existed at the
        ' start keeps its old content wherever a half is skipped.
        For x As Integer = 0 To 15
            Dim Bit As Bitmap = Nothing
            Dim Bit2 As Bitmap = Nothing
            ' A fresh 2048x2048 bitmap is the default; it is replaced by the loaded file when one
            ' exists.
            Dim KneeboardBusy As Bitmap = New Bitmap(2048, 2048)
            fName = fclsMain.threeddatadir & "KoreaObj\" & CStr(BaseKneeboardNr + x) & ".dds"
            If File.Exists(fName) Then
                KneeboardBusy.Dispose()
                KneeboardBusy = LoadBitmap(fName)

                ' If the existing file cannot be loaded, GetBlank(0) becomes the base instead.
                If KneeboardBusy Is Nothing Then KneeboardBusy = GetBlank(0)
                ' A base of another size, such as 1024x1024, is scaled to 2048x2048 so the fixed
                ' slot coordinates below still fit. If scaling throws, the original size is kept.
                If (KneeboardBusy.Width <> 2048) Or (KneeboardBusy.Height <> 2048) Then
                    Size.Height = 2048
                    Size.Width = 2048
                    Try : KneeboardBusy = fclsMain.ResizeImage(KneeboardBusy, Size, False) : Catch ex As Exception : End Try
                End If

                If LeftBrd.Length > x Then
                    Picture1 = LeftBrd(x).Nr
                Else
                    Picture1 = -1
                End If
                If RightBrd.Length > x Then
                    Picture2 = RightBrd(x).Nr
                Else
                    Picture2 = -1
                End If
            Else
                ' With no existing file, page 0 becomes 2 (Blank), so a new texture gets a blank
                ' page instead of a bare white half. With an existing file, 0 leaves that half as
                ' it was.
                If LeftBrd.Length > x Then
                    If LeftBrd(x).Nr = 0 Then
                        Picture1 = 2
                    Else
                        Picture1 = LeftBrd(x).Nr
                    End If
                Else
                    Picture1 = -1
                End If
                If RightBrd.Length > x Then
                    If RightBrd(x).Nr = 0 Then
                        Picture2 = 2
                    Else
                        Picture2 = RightBrd(x).Nr
                    End If
                Else
                    Picture2 = -1
                End If
            End If

            Dim KneeboardGraph As Graphics = Graphics.FromImage(KneeboardBusy)

            ' Only a new texture is cleared to white; an existing one keeps its pixels.
            If Not File.Exists(fName) Then KneeboardGraph.Clear(Color.White)

            IsBlank = False
            IsBlank2 = False
            ' Generators receive x + 1 as a one-based page number. The logo instead receives the
            ' zero-based x and a flag for the left side.
            Select Case Picture1
                Case 0
                    IsBlank = True
                Case 1 'Logo
                    Bit = GetSelectedPic(x, True)
                Case 2 'Blank
                    Bit = GetBlank(x + 1)
                Case 3 'Intel
                    Bit = GetIntel()
                Case 4 'Weather
                    Bit = GetWeather(x + 1)
                Case 5 'DeparturCard
                    Bit = GetDataCardLeft()
                Case 6 'RecoveryCard
                    Bit = GetDataCardRight()
                Case 7 'View Comm/Waypoint
                    Bit = GetCommCardLeft()
                Case 8 'View Comm Card
                    Bit = GetCommCardRight()
                Case 9 'Map
                    Bit = GetMap()
                Case 10 'TargetList Left
                    Bit = GetTargetListLeft()
                Case 11 'TargetList Right
                    Bit = GetTargetListRight()
                Case 12 'Parking Chart1
                    ' Charts 12 to 17 cover three airport slots: 0 for departure, 1 for arrival
                    ' and 2 for alternate. Each parking chart gets its clamped runway index from
                    ' above.
                    Bit = GetParkingChart(0, x + 1, DepRwyNr)
                Case 13 'Ground Chart 1
                    Bit = GetGroundChart(0, x + 1)
                Case 14 'Parking Chart2
                    Bit = GetParkingChart(1, x + 1, ArrRwyNr)
                Case 15 'Ground Chart 2
                    Bit = GetGroundChart(1, x + 1)
                Case 16 'Parking Chart3
                    Bit = GetParkingChart(2, x + 1, AltnRwyNr)
                Case 17 'Ground Chart 3
                    Bit = GetGroundChart(2, x + 1)
                Case 18 'AirportSchedule
                    Bit = GetAirportSchedule(x + 1)
                Case Else
                    IsBlank = True
            End Select
            ' Each half is 1021x2046. The left one at (2,1) covers x 2 to 1022; the right one at
            ' (1025,1) covers x 1025 to 2045. A thin gutter therefore remains in the middle and at
            ' the edges.
            If Not IsBlank Then
                Size.Width = 1021 : Size.Height = 2046
                ' If resizing throws, Bit keeps its original size and is drawn unscaled from
                ' (2,1).
                Try : Bit = fclsMain.ResizeImage(Bit, Size, False) : Catch ex As Exception : End Try
                If Not Bit Is Nothing Then
                    KneeboardGraph.DrawImage(Bit, 2, 1)
                    Bit.Dispose()
                End If
            End If
            Select Case Picture2
                Case 0
                    IsBlank2 = True
                Case 1 'Logo
                    Bit2 = GetSelectedPic(x, False)
                Case 2 'Blank
                    Bit2 = GetBlank(x + 1)
                Case 3 'Intel
                    Bit2 = GetIntel()
                Case 4 'Weather
                    Bit2 = GetWeather(x + 1)
                Case 5 'DeparturCard
                    Bit2 = GetDataCardLeft()
                Case 6 'RecoveryCard
                    Bit2 = GetDataCardRight()
                Case 7 'View Comm/Waypoint
                    Bit2 = GetCommCardLeft()
                Case 8 'View Comm Card
                    Bit2 = GetCommCardRight()
                Case 9 'Map
                    Bit2 = GetMap()
                Case 10 'TargetList Left
                    Bit2 = GetTargetListLeft()
                Case 11 'TargetList Right
                    Bit2 = GetTargetListRight()
                Case 12 'Parking Chart1
                    Bit2 = GetParkingChart(0, x + 1, DepRwyNr)
                Case 13 'Ground Chart 1
                    Bit2 = GetGroundChart(0, x + 1)
                Case 14 'Parking Chart2
                    Bit2 = GetParkingChart(1, x + 1, ArrRwyNr)
                Case 15 'Ground Chart 2
                    Bit2 = GetGroundChart(1, x + 1)
                Case 16 'Parking Chart3
                    Bit2 = GetParkingChart(2, x + 1, AltnRwyNr)
                Case 17 'Ground Chart 3
                    Bit2 = GetGroundChart(2, x + 1)
                Case 18 'AirportSchedule
                    Bit2 = GetAirportSchedule(x + 1)
                Case Else
                    IsBlank2 = True
            End Select
            If Not IsBlank2 Then
                Size.Width = 1021 : Size.Height = 2046
                Try : Bit2 = fclsMain.ResizeImage(Bit2, Size, False) : Catch ex As Exception : End Try
                If Not Bit2 Is Nothing Then
                    KneeboardGraph.DrawImage(Bit2, 1025, 1)
                    Bit2.Dispose()
                End If
            End If

            ' Each file is deleted before it is rewritten. A False result or an exception clears
            ' AllSaved, but the loop still goes on to the remaining textures.
            If File.Exists(fName) Then File.Delete(fName)
            Try
                If Not SaveBitmap(fName, KneeboardBusy) Then AllSaved = False
            Catch ex As Exception
                AllSaved = False
            End Try
            KneeboardGraph.Dispose()
            If Not KneeboardBusy Is Nothing Then KneeboardBusy.Dispose()
            ' Forces a collection after each pass, so the released 2048x2048 bitmaps are reclaimed
            ' before the next pass builds another.
            GC.Collect()
        Next

        Me.Cursor = Cursors.Arrow
        ' A single summary message covers all 16 files, and only when Report is set.
        If Report AndAlso AllSaved Then MessageBox.Show("Kneeboards have been saved.", "Infomation", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If Report AndAlso Not AllSaved Then MessageBox.Show("Not all Kneeboards could be saved!", "Kneeboard", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' Loads the selected theater's left card image from Datacards, or Korea's when no theater is
    ''' chosen. On failure it shows a message and returns Nothing; the callers then skip drawing
    ''' that page.
    ''' </summary>
    Private Function GetOrigLeft() As Bitmap
        Dim DataCard As Bitmap = Nothing, Theaterstr As String
        ' Under VB string comparison, a Nothing selection also equals "", so both cases pick
        ' Korea.
        If (fclsMain.tscTheater.SelectedItem = "") Then
            Theaterstr = "Korea"
        Else
            Theaterstr = CStr(fclsMain.tscTheater.SelectedItem)
        End If

        Dim fName As String = fclsMain.ProgramPath & "\Datacards\" & Theaterstr & "_Left.jpg"
        If File.Exists(fName) Then
            Try
                ' The bitmap is built from the file's bytes in memory, so GDI+ does not keep the
                ' image file locked while the bitmap lives.
                DataCard = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(fName)))
            Catch ex As Exception
                MessageBox.Show("Can't find: " & fName)
            End Try
        Else
            MessageBox.Show("Can't open: " & fName)
        End If
        Return DataCard

    End Function

    ''' <summary>
    ''' Same as GetOrigLeft, but loads the theater's _Right.jpg card, again falling back to Korea
    ''' and returning Nothing on failure.
    ''' </summary>
    Private Function GetOrigRight() As Bitmap
        Dim DataCard As Bitmap = Nothing, Theaterstr As String
        If (fclsMain.tscTheater.SelectedItem = "") Then
            Theaterstr = "Korea"
        Else
            Theaterstr = CStr(fclsMain.tscTheater.SelectedItem)
        End If

        Dim fName As String = fclsMain.ProgramPath & "\Datacards\" & Theaterstr & "_Right.jpg"
        If File.Exists(fName) Then
            Try
                DataCard = New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(fName)))
            Catch ex As Exception
                MessageBox.Show("Can't find: " & fName)
            End Try
        Else
            MessageBox.Show("Can't open: " & fName)
        End If
        Return DataCard

    End Function

#End Region


End Class
