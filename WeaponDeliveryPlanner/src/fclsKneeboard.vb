''' <summary>
''' A form that shows two side-by-side panels, each displaying one of eight kneeboard pages picked
''' from its own combo box. Load fills both combos with the same eight entries and selects indexes 3
''' and 4. Each selection change stores the index in m_Left or m_Right and rebuilds that panel's
''' background bitmap. "Original" pages load theater-named JPEG files; the briefing, weather, data
''' and comm pages are halves cropped from bitmaps rendered by fclsMain.cntDataCard; the map comes
''' from fclsMain.CreateSaveMapA5. A panel disposes its previous image whenever it receives a new
''' one.
''' </summary>
Public Class fclsKneeboard

    Private m_Left As Integer
    Private m_Right As Integer

    ''' <summary>
    ''' Setting this only stores the index; it neither moves cboLeft's selection nor redraws
    ''' pnlLeft.
    ''' </summary>
    Public Property BoardLeft() As Integer
        Get
            Return m_Left
        End Get
        Set(value As Integer)
            m_Left = value
        End Set
    End Property
    Public Property BoardRight() As Integer
        Get
            Return m_Right
        End Get
        Set(value As Integer)
            m_Right = value
        End Set
    End Property

    Private Sub fclsKneeboard_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FillCombo()
        ' Setting SelectedIndex raises SelectedIndexChanged, so these lines draw both panels at
        ' load, left as "Datacard Left" and right as "Datacard Right". FillCombo must run first,
        ' or index 3 would be out of range and throw.
        cboLeft.SelectedIndex = 3
        cboRight.SelectedIndex = 4
    End Sub

#Region "Events"
    Private Sub cboLeft_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboLeft.SelectedIndexChanged
        ' The combo index doubles as the page number in SetLeftPic, so the item order in FillCombo
        ' must match its Case numbers.
        m_Left = cboLeft.SelectedIndex
        SetLeftPic()
    End Sub
    Private Sub cboRight_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboRight.SelectedIndexChanged
        m_Right = cboRight.SelectedIndex
        SetRightPic()
    End Sub
#End Region
#Region "Methods"
    ''' <summary>
    ''' Both lists must keep the order of Cases 0 to 7 in SetLeftPic and SetRightPic; adding or
    ''' reordering an item means editing both Selects. Clearing first keeps a repeated call from
    ''' duplicating entries.
    ''' </summary>
    Private Sub FillCombo()
        cboLeft.Items.Clear()
        cboRight.Items.Clear()
        cboLeft.Items.Add("Original")
        cboRight.Items.Add("Original")
        cboLeft.Items.Add("Intel Briefing")
        cboRight.Items.Add("Intel Briefing")
        cboLeft.Items.Add("Weather List")
        cboRight.Items.Add("Weather List")

        cboLeft.Items.Add("Datacard Left")
        cboRight.Items.Add("Datacard Left")
        cboLeft.Items.Add("Datacard Right")
        cboRight.Items.Add("Datacard Right")

        cboLeft.Items.Add("Coordination Left")
        cboRight.Items.Add("Coordination Left")
        cboLeft.Items.Add("Coordination Right")
        cboRight.Items.Add("Coordination Right")

        cboLeft.Items.Add("Map")
        cboRight.Items.Add("Map")
    End Sub
    Private Sub SetLeftPic()
        Dim bm As System.Drawing.Bitmap = Nothing
        ' An index outside 0 to 7, such as -1 when nothing is selected, matches no Case and leaves
        ' bm Nothing, which blanks the panel.
        Select Case m_Left
            Case 0
                bm = GetOrigLeft()
            Case 1
                bm = GetIntel()
            Case 2
                bm = GetWeather()
            Case 3
                bm = GetDataCardLeft()
            Case 4
                bm = GetDataCardRight()
            Case 5
                bm = GetCommCardLeft()
            Case 6
                bm = GetCommCardRight()

            Case 7
                bm = GetMap()

        End Select

        ' The old image is captured before the swap and disposed only once the panel no longer
        ' refers to it, so the panel never paints a disposed image.
        Dim oldImage As System.Drawing.Image = pnlLeft.BackgroundImage
        pnlLeft.BackgroundImage = bm
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Sub SetRightPic()
        Dim bm As System.Drawing.Bitmap = Nothing
        ' Same dispatch as SetLeftPic except that index 0 loads the theater's right-hand file.
        Select Case m_Right
            Case 0
                bm = GetOrigRight()
            Case 1
                bm = GetIntel()
            Case 2
                bm = GetWeather()
            Case 3
                bm = GetDataCardLeft()
            Case 4
                bm = GetDataCardRight()
            Case 5
                bm = GetCommCardLeft()
            Case 6
                bm = GetCommCardRight()
            Case 7
                bm = GetMap()

        End Select

        Dim oldImage As System.Drawing.Image = pnlRight.BackgroundImage
        pnlRight.BackgroundImage = bm
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    Private Function GetOrigLeft() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim path As String
        Dim Theater As String
        ' Falls back to Korea when no theater item is selected or its text is empty.
        If fclsMain.tscTheater.SelectedItem = "" Then
            Theater = "Korea"
        Else
            Theater = CStr(fclsMain.tscTheater.SelectedItem)
        End If

        ' With theater Korea this gives ProgramPath\Datacards\Korea_Left.jpg.
        path = fclsMain.ProgramPath & "\Datacards\" & Theater & "_Left.jpg"
        If System.IO.File.Exists(path) Then
            ' A Bitmap built from a file path keeps that file open until the bitmap is disposed,
            ' which here happens when the panel's page changes.
            bm = New System.Drawing.Bitmap(path)
        Else
            ' A missing file shows its path and returns Nothing, leaving the panel blank.
            MessageBox.Show("Can't find: " & path)
        End If

        Return bm
    End Function
    Private Function GetOrigRight() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim path As String
        Dim Theater As String
        If fclsMain.tscTheater.SelectedItem = "" Then
            Theater = "Korea"
        Else
            Theater = CStr(fclsMain.tscTheater.SelectedItem)
        End If

        path = fclsMain.ProgramPath & "\Datacards\" & Theater & "_Right.jpg"
        If System.IO.File.Exists(path) Then
            bm = New System.Drawing.Bitmap(path)
        Else
            MessageBox.Show("Can't find: " & path)
        End If

        Return bm
    End Function

#Region "Datacard Right/Left"

    ''' <summary>
    ''' Renders the briefing and keeps its left half as a new bitmap the caller owns.
    ''' </summary>
    Private Function GetIntel() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim BigBitMap As System.Drawing.Bitmap
        Dim SmallBitmap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim rectSrc As System.Drawing.Rectangle
        Dim rectDes As System.Drawing.Rectangle
        Dim w As Integer
        Dim h As Integer

        BigBitMap = fclsMain.cntDataCard.CreateJpgBriefing()

        ' CInt rounds half to even, so a width of 1001 gives w = 500.
        w = CInt(BigBitMap.Width / 2)
        h = BigBitMap.Height

        SmallBitmap = New System.Drawing.Bitmap(w, h)

        g = System.Drawing.Graphics.FromImage(SmallBitmap)
        ' The source is 10 pixels narrower than the destination. With w = 500, columns 0 to 489
        ' are stretched across 500, which drops the ten columns nearest the middle.
        rectSrc = New System.Drawing.Rectangle(0, 0, w - 10, h)
        rectDes = New System.Drawing.Rectangle(0, 0, w, h)

        g.DrawImage(BigBitMap, rectDes, rectSrc, System.Drawing.GraphicsUnit.Pixel)
        g.Dispose()
        ' Only the crop survives; the full render is freed here.
        BigBitMap.Dispose()

        bm = SmallBitmap

        Return bm
    End Function
    Private Function GetWeather() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim BigBitmap As System.Drawing.Bitmap = Nothing
        Dim SmallBitMap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim rectSrc As System.Drawing.Rectangle
        Dim rectDes As System.Drawing.Rectangle
        Dim w As Integer
        Dim h As Integer

        BigBitmap = fclsMain.cntDataCard.CreateWeatherList()

        ' When CreateWeatherList yields Nothing, the function returns Nothing and the panel goes
        ' blank.
        If Not BigBitmap Is Nothing Then


            w = CInt(BigBitmap.Width / 2)
            h = BigBitmap.Height

            SmallBitMap = New System.Drawing.Bitmap(w, h)

            g = System.Drawing.Graphics.FromImage(SmallBitMap)
            ' The right half starts 15 pixels past the middle. With w = 500, the source begins at
            ' x = 515 and is 483 wide.
            rectSrc = New System.Drawing.Rectangle(w + 15, 0, w - 17, h)
            rectDes = New System.Drawing.Rectangle(0, 0, w, h)

            ' The narrower source strip is stretched horizontally to fill the full half width.
            g.DrawImage(BigBitmap, rectDes, rectSrc, System.Drawing.GraphicsUnit.Pixel)
            g.Dispose()
            BigBitmap.Dispose()

            bm = SmallBitMap
        Else
            bm = Nothing
        End If

        Return bm
    End Function
    Private Function GetDataCardLeft() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim BigBitMap As System.Drawing.Bitmap
        Dim SmallBitmap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim rectSrc As System.Drawing.Rectangle
        Dim rectDes As System.Drawing.Rectangle
        Dim w As Integer
        Dim h As Integer

        ' Uses the same crop as GetIntel, applied to the data card render.
        BigBitMap = fclsMain.cntDataCard.CreateJpgData()

        w = CInt(BigBitMap.Width / 2)
        h = BigBitMap.Height

        SmallBitmap = New System.Drawing.Bitmap(w, h)

        g = System.Drawing.Graphics.FromImage(SmallBitmap)
        rectSrc = New System.Drawing.Rectangle(0, 0, w - 10, h)
        rectDes = New System.Drawing.Rectangle(0, 0, w, h)

        g.DrawImage(BigBitMap, rectDes, rectSrc, System.Drawing.GraphicsUnit.Pixel)
        g.Dispose()
        BigBitMap.Dispose()

        bm = SmallBitmap

        Return bm
    End Function
    Private Function GetDataCardRight() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim BigBitMap As System.Drawing.Bitmap
        Dim SmallBitmap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim rectSrc As System.Drawing.Rectangle
        Dim rectDes As System.Drawing.Rectangle
        Dim w As Integer
        Dim h As Integer

        ' Renders the data card again instead of sharing GetDataCardLeft's render, so two panels
        ' showing opposite halves each get their own bitmap.
        BigBitMap = fclsMain.cntDataCard.CreateJpgData()

        w = CInt(BigBitMap.Width / 2)
        h = BigBitMap.Height

        SmallBitmap = New System.Drawing.Bitmap(w, h)

        g = System.Drawing.Graphics.FromImage(SmallBitmap)
        ' Same right-half offsets as GetWeather. With w = 500 this reads x = 515 for 483 pixels.
        rectSrc = New System.Drawing.Rectangle(w + 15, 0, w - 17, h)
        rectDes = New System.Drawing.Rectangle(0, 0, w, h)

        g.DrawImage(BigBitMap, rectDes, rectSrc, System.Drawing.GraphicsUnit.Pixel)
        g.Dispose()
        BigBitMap.Dispose()

        bm = SmallBitmap

        Return bm
    End Function


    Private Function GetCommCardLeft() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim BigBitMap As System.Drawing.Bitmap
        Dim SmallBitmap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim rectSrc As System.Drawing.Rectangle
        Dim rectDes As System.Drawing.Rectangle
        Dim w As Integer
        Dim h As Integer

        BigBitMap = fclsMain.cntDataCard.CreateJpgComm()
        w = CInt(BigBitMap.Width / 2)
        h = BigBitMap.Height

        SmallBitmap = New System.Drawing.Bitmap(w, h)
        g = System.Drawing.Graphics.FromImage(SmallBitmap)

        ' Trims 30 columns rather than 10. With w = 500, 470 source pixels are stretched across
        ' 500.
        rectSrc = New System.Drawing.Rectangle(0, 0, w - 30, h)
        rectDes = New System.Drawing.Rectangle(0, 0, w, h)

        g.DrawImage(BigBitMap, rectDes, rectSrc, System.Drawing.GraphicsUnit.Pixel)
        g.Dispose()
        BigBitMap.Dispose()

        bm = SmallBitmap

        Return bm
    End Function
    Private Function GetCommCardRight() As System.Drawing.Bitmap
        Dim bm As System.Drawing.Bitmap = Nothing
        Dim BigBitMap As System.Drawing.Bitmap
        Dim SmallBitmap As System.Drawing.Bitmap
        Dim g As System.Drawing.Graphics
        Dim rectSrc As System.Drawing.Rectangle
        Dim rectDes As System.Drawing.Rectangle
        Dim w As Integer
        Dim h As Integer

        BigBitMap = fclsMain.cntDataCard.CreateJpgComm()
        w = CInt(BigBitMap.Width / 2)
        h = BigBitMap.Height

        SmallBitmap = New System.Drawing.Bitmap(w, h)
        g = System.Drawing.Graphics.FromImage(SmallBitmap)

        ' Same right-half rectangle as the data and weather cards.
        rectSrc = New System.Drawing.Rectangle(w + 15, 0, w - 17, h)
        rectDes = New System.Drawing.Rectangle(0, 0, w, h)

        g.DrawImage(BigBitMap, rectDes, rectSrc, System.Drawing.GraphicsUnit.Pixel)
        g.Dispose()
        BigBitMap.Dispose()

        bm = SmallBitmap

        Return bm
    End Function

#End Region

    Private Function GetMap() As System.Drawing.Bitmap
        ' Whatever this returns becomes the panel's image and is disposed when that panel's page
        ' changes.
        Return fclsMain.CreateSaveMapA5()
    End Function

#End Region

End Class
