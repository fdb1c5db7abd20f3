Public Class cntDrawingBoard

    '== Events
    Public Event SetScrollPositions()

    '== Private Fields
    Private m_MouseButtons As MouseButtons = MouseButtons.Left
    Private m_OriginalImage As Bitmap
    Private m_StartPoint As Point
    Private m_Origin As Point = New Point(0, 0)
    Dim g As Graphics
    Dim SrcRect As Rectangle
    Dim DestRect As Rectangle
    Private m_ZoomOnMouseWheel As Boolean = True
    Private m_ZoomFactor As Double = 1.0
    Private m_ApparentImageSize As Size = New Size(0, 0)
    Private m_DrawWidth As Integer
    Private m_DrawHeight As Integer
    Private m_centerpoint As Point
    Private m_PanMode As Boolean = True
    Private m_StretchImageToFit As Boolean = False
    Private m_Select_Rect As Rectangle
    Private m_Select_Pen As Pen = New Pen(Color.Blue, 2)
    Private EndPoint As Point
    Private ScreenWidth As Integer = 690
    ''' <summary>
    ''' ScreenWidth is declared first, so it is set before this line runs, giving about 0.337. The
    ''' ZoomFactor setter replaces this value with fclsMain.ZoomLimit when that can be read.
    ''' </summary>
    Public ZoomLimit As Double = ScreenWidth / 2048

    Public Property Image() As Image

        Get

            '== Return the local bitmap image
            Return m_OriginalImage

        End Get

        Set(ByVal Value As Image)

            '== Dispose of  the local bitmap image
            If m_OriginalImage IsNot Nothing Then
                ' The view is reset so a new image starts at the origin at zoom 1. This only
                ' happens when an image was already loaded.
                m_OriginalImage.Dispose()
                m_Select_Rect = Nothing
                m_Origin = New Point(0, 0)
                m_ApparentImageSize = New Size(0, 0)
                m_ZoomFactor = 1.0

                '== Force garbage collection
                GC.Collect()
            End If

            '== New assignment
            If Value Is Nothing Then
                m_OriginalImage = Nothing

                '== If nothing, exit
                Me.Invalidate()
                Exit Property
            End If

            Dim r As Rectangle = New Rectangle(0, 0, Value.Width, Value.Height)

            '== Copy the bitmap object that we want to work with
            Try

                ' Working on a copy means the caller's image can be disposed independently.
                m_OriginalImage = New Bitmap(Value)


            Catch ex As Exception

            End Try


            '== Convert to a premultiplied ARGB format for drawing
            Try

                ' r holds the source size. Premultiplied ARGB is the format GDI+ draws fastest.
                ' The clone replaces the copy made above.
                Dim copy As Bitmap = m_OriginalImage
                m_OriginalImage = copy.Clone(r, _
                    System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
                copy.Dispose()

            Catch ex As Exception

            End Try


            Me.Invalidate()
        End Set
    End Property


    Public Property initialimage() As Image

        Get

            '== Return the local bitmap image
            Return m_OriginalImage

        End Get

        Set(ByVal Value As Image)

            '== New assignment
            Image = Value
            ' Resetting to 1 also recomputes the apparent size. The setter raises the value to
            ' ZoomLimit if 1 is below it.
            ZoomFactor = 1.0
        End Set
    End Property

    Public Shadows Property BackgroundImage() As Image
        Get
            ' Returning Nothing keeps the base control from painting the image itself. The setter
            ' routes the image to Image.
            Return Nothing
        End Get

        Set(ByVal Value As Image)
            Image = Value
            ZoomFactor = 1.0
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' Clearing first fills the area outside the image when it is smaller than the client.
        e.Graphics.Clear(Me.BackColor)

        '== Draw the image
        DrawImage(e.Graphics)

        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)

        ' SrcRect is scaled into the whole client area, so the shown zoom is the client size
        ' divided by the source size.
        DestRect = New Rectangle(0, 0, ClientSize.Width, ClientSize.Height)
        ComputeDrawingArea()
        '== Update to reflect change in drawing area

        MyBase.OnSizeChanged(e)

    End Sub

    Public Sub ZoomIn()

        ZoomImage(True)

    End Sub

    Public Sub ZoomOut()

        ZoomImage(False)

    End Sub

    Private Sub ZoomImage(ByVal ZoomIn As Boolean)

        'Zoom in and zoom out functions
        m_centerpoint.X = m_Origin.X + SrcRect.Width / 2
        ' The center is taken from the SrcRect of the last paint, before the zoom changes.
        m_centerpoint.Y = m_Origin.Y + SrcRect.Height / 2
        If ZoomIn Then ' Zoom In at a rate of 5% each time through. 
            ' Rounding to 3 decimals keeps the factor short. Each assignment goes through the
            ' ZoomFactor setter.
            ZoomFactor = Math.Round(ZoomFactor * 1.05, 3)
        Else ' Zoom Out at a rate of 5% each time through. 
            ZoomFactor = Math.Round(ZoomFactor * 0.95, 3)
        End If
        'don't allow zoom to go under the original screen width. Map library doesn't support it. 
        If ZoomFactor <= fclsMain.ZoomLimit Then
            ZoomFactor = fclsMain.ZoomLimit
        End If

        'force a redraw if we pass the maps zoom changes
        Dim OLDZoom As Double
        OLDZoom = fclsMain.MapZoom
        ' MapZoom is the zoom relative to the limit. With a limit of 0.337, a zoom of 0.5 gives
        ' about 1.48, and one 5% step in gives 0.525, about 1.56, which crosses 1.5.
        fclsMain.MapZoom = ZoomFactor / fclsMain.ZoomLimit
        ' Each pair redraws the main map once when MapZoom crosses 1.5, 2.5 or 4 in either
        ' direction. Landing exactly on a threshold counts as a crossing.
        If OLDZoom > 1.5 And fclsMain.MapZoom <= 1.5 Then fclsMain.Draw(False)
        If OLDZoom < 1.5 And fclsMain.MapZoom >= 1.5 Then fclsMain.Draw(False)
        If OLDZoom < 2.5 And fclsMain.MapZoom >= 2.5 Then fclsMain.Draw(False)
        If OLDZoom > 2.5 And fclsMain.MapZoom <= 2.5 Then fclsMain.Draw(False)
        If OLDZoom > 4 And fclsMain.MapZoom <= 4 Then fclsMain.Draw(False)
        If OLDZoom < 4 And fclsMain.MapZoom >= 4 Then fclsMain.Draw(False)


        ' Keep the view centered on the previous center point. 
        m_Origin.X = m_centerpoint.X - (fclsMain.ScreenWidth / m_ZoomFactor) / 2
        m_Origin.Y = m_centerpoint.Y - (Me.ClientSize.Height / m_ZoomFactor) / 2

        CheckBounds()
        ' Distance markers are hidden because their screen positions no longer match the map after
        ' a zoom.
        fclsMain.lblPoint1.Visible = False
        fclsMain.lblPoint2.Visible = False
        fclsMain.lblCoords1.Visible = False
        fclsMain.lblCoords2.Visible = False
        fclsMain.lblTrackDist.Visible = False
        fclsMain.blnPoint1 = False
        fclsMain.blnPoint2 = False
    End Sub


    Public Sub InvertColors()

        ' Exit Sub inside the Try still runs Finally, so the cursor is reset.
        Try

            ' Show wait cursor. 
            Cursor = Cursors.WaitCursor

            ' Do nothing if there is no image. 
            If m_OriginalImage Is Nothing Then Exit Sub

            ' This matrix inverts the colors. 
            Dim color_matrix As New _
                System.Drawing.Imaging.ColorMatrix(New Single()() _
                    { _
                        New Single() {-1, 0, 0, 0, 0}, _
                        New Single() {0, -1, 0, 0, 0}, _
                        New Single() {0, 0, -1, 0, 0}, _
                        New Single() {0, 0, 0, 1, 0}, _
                        New Single() {1, 1, 1, 0, 1} _
                    })

            ' Make an ImageAttributes object and give it the ColorMatrix. 
            Dim attributes As New _
            System.Drawing.Imaging.ImageAttributes()
            ' The matrix maps each color channel c to 1 - c and leaves alpha unchanged. Calling
            ' this twice restores the image.
            attributes.SetColorMatrix(color_matrix)

            ' Draw the result onto the bitmap. 
            Dim gr As Graphics = System.Drawing.Graphics.FromImage(m_OriginalImage)
            Dim rect As New Rectangle(0, 0, m_OriginalImage.Width, _
                m_OriginalImage.Height)
            ' The bitmap is drawn onto itself, so the inversion changes m_OriginalImage in place.
            gr.DrawImage(m_OriginalImage, rect, 0, 0, _
                m_OriginalImage.Width, m_OriginalImage.Height, _
                GraphicsUnit.Pixel, attributes)
            gr.Dispose()
            attributes.Dispose()

            ' Refresh. 
            Me.Invalidate()

        Catch ex As Exception

            Throw ex

        Finally

            ' Reset cursor
            Cursor = Cursors.Default

        End Try

    End Sub

    Public Property PanButton() As MouseButtons
        Get
            Return m_MouseButtons
        End Get
        Set(ByVal Value As MouseButtons)
            m_MouseButtons = Value
        End Set
    End Property

    Public Property ZoomOnMouseWheel() As Boolean
        Get
            Return m_ZoomOnMouseWheel
        End Get
        Set(ByVal Value As Boolean)
            m_ZoomOnMouseWheel = Value
        End Set
    End Property

    Public Property ZoomFactor() As Double

        Get

            '== Return the zoom factor
            Return m_ZoomFactor

        End Get

        Set(ByVal Value As Double)

            '== Clamp at minimum and maximum zoom levels
            m_ZoomFactor = Value
            Try
                ' If reading the main form's limit fails, the previous ZoomLimit is kept.
                ZoomLimit = fclsMain.ZoomLimit
            Catch ex As Exception

            End Try

            ' The zoom always stays between ZoomLimit and 15.
            If m_ZoomFactor > 15 Then m_ZoomFactor = 15
            If m_ZoomFactor < ZoomLimit Then m_ZoomFactor = ZoomLimit

            '== Now compute an apparent image size and
            '== assume we want to work with the entire image
            If Not (m_OriginalImage Is Nothing) Then

                Try

                    m_ApparentImageSize.Height = CInt(m_OriginalImage.Height * m_ZoomFactor)
                    m_ApparentImageSize.Width = CInt(m_OriginalImage.Width * m_ZoomFactor)

                Catch ex As Exception

                End Try

                '== Update to reflect change in apparent image size
                ComputeDrawingArea()

                CheckBounds()

            End If

            Me.Invalidate()

        End Set
    End Property

    Public Property Origin() As Point
        Get
            Return m_Origin
        End Get

        Set(ByVal Value As Point)
            m_Origin = Value

            Me.Invalidate()
        End Set
    End Property

    Public ReadOnly Property ApparentImageSize() As Size
        Get
            Return m_ApparentImageSize

        End Get
    End Property

    Public Property PanMode() As Boolean
        Get
            Return m_PanMode

        End Get
        Set(ByVal Value As Boolean)
            m_PanMode = Value

        End Set
    End Property

    Public Property StretchImageToFit() As Boolean
        Get
            Return m_StretchImageToFit


        End Get

        Set(ByVal Value As Boolean)
            m_StretchImageToFit = Value

            Me.Invalidate()

        End Set
    End Property

    Public Sub fittoscreen()

        StretchImageToFit = False
        Origin = New Point(0, 0)
        If m_OriginalImage IsNot Nothing Then

            ' The smaller ratio lets the whole image fit. The setter still raises it to ZoomLimit.
            ' For example, a 2048x2048 image in a 690x600 client gives 0.293, which is raised to
            ' the limit.
            ZoomFactor = Math.Min(Me.ClientSize.Width / m_OriginalImage.Width, Me.ClientSize.Height / m_OriginalImage.Height)

        End If


    End Sub

    Private Property Selected_Rectangle() As Rectangle
        Get
            Return m_Select_Rect

        End Get

        Set(ByVal Value As Rectangle)

            m_Select_Rect = Value

            Me.Invalidate()

        End Set
    End Property

    Private Sub Draw_Rectangle(ByVal e As MouseEventArgs)
        Dim start As Point
        Dim width, height As Integer

        '== Only draw while the cursor is over the control
        If New Rectangle(0, 0, Me.Width, Me.Height). _
               Contains(PointToClient(Cursor.Position)) Then

            '== This complex code block determines a) the direction
            '== of the drawn rectangle and b) the width and height
            '== of the drawn rectangle. This info is then used to
            '== position and size the System.Drawing.Rectangle object
            '== that is used to identify the selected portion of the
            '== main image.

            '== Calculate the width and height of the drawn
            '== rectangle from the start and end points
            width = Math.Abs(m_StartPoint.X - e.X)
            height = Math.Abs(m_StartPoint.Y - e.Y)

            '== Next locate the upper left corner of the rectangle
            '== regardless of the direction in which the mouse drag
            '== occurred
            start = New Point(Math.Min(m_StartPoint.X, e.X), Math.Min(m_StartPoint.Y, e.Y))

            '== Set the value of the selection rectangle
            '== Property
            Selected_Rectangle = New Rectangle(start.X, start.Y, width, height)

        End If
    End Sub

    Private Sub DrawImage(ByRef g As Graphics)

        '== Code extracted from Property Image() so
        '== that it can be called from several places

        If Not (Me.m_OriginalImage Is Nothing) Then
            ' Nearest-neighbor sampling with a half-pixel offset keeps map pixels sharp and
            ' aligned when magnified.
            g.PixelOffsetMode = Drawing2D.PixelOffsetMode.Half
            g.SmoothingMode = Drawing2D.SmoothingMode.None
            g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor

            '== Take into account the "stretch" mode. If the image is to fit
            '== the control's window, then display the entire image. Otherwise,
            '== show only the portion that fits & can be zoomed by the application
            If (m_StretchImageToFit) Then
                SrcRect = New Rectangle(0, 0, m_OriginalImage.Width, m_OriginalImage.Height)
            Else
                ' The source width is m_DrawWidth, so at width 690 and zoom 2 it covers 345 image
                ' pixels.
                SrcRect = New Rectangle(m_Origin.X, m_Origin.Y, m_DrawWidth, m_DrawHeight)
            End If

            '== Draw the main image from the bitmap object
            Try
                g.DrawImage(Me.m_OriginalImage, DestRect, SrcRect, GraphicsUnit.Pixel)
            Catch ex As Exception

            End Try


            '== If the Panning mode is off, draw the selection rectangle
            If Not PanMode Then g.DrawRectangle(m_Select_Pen, Selected_Rectangle)

            ' This fires on every paint that has an image, so handlers run on each redraw. A
            ' handler that invalidates the control would trigger repaints continually.
            RaiseEvent SetScrollPositions()
        End If

    End Sub

    Private Sub ComputeDrawingArea()

        ' This avoids a division by zero below.
        If m_ZoomFactor = 0 Then m_ZoomFactor = 0.000001F
        '== Compute drawing area based on the zoom factor
        m_DrawHeight = CInt(Me.Height / m_ZoomFactor)
        m_DrawWidth = CInt(Me.Width / m_ZoomFactor)

    End Sub

    Private Sub ImageViewer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        '== Do some preliminary checking. If an image has not yet
        '== been loaded, it would be a waste of processing cycles
        '== to continue.
        If Not (m_OriginalImage Is Nothing) Then
            EndPoint = Nothing
            ' Each press clears the previous selection.
            Selected_Rectangle = Nothing

            '== Keep track of start position
            m_StartPoint = New Point(e.X, e.Y)

            '== Explicity obtain focus in case the control was
            '== instantiated through code
            Focus()

            '== Change the mouse cursor to an appropriate shape
            Cursor = Cursors.SizeAll

        End If

    End Sub

    Private Sub ImageViewer_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        If Not m_OriginalImage Is Nothing Then
            ' The button must match exactly, so holding a second button stops panning or
            ' selecting.
            If e.Button = m_MouseButtons Then
                '== Pan the image or draw the selecton rectangle,
                '== depending on the mode we are in
                Dim XDiff, YDiff As Integer
                XDiff = m_StartPoint.X - e.X
                YDiff = m_StartPoint.Y - e.Y

                If PanMode Then
                    ' Dividing by the zoom turns the screen drag into image pixels. A 40-pixel
                    ' drag at zoom 2 moves the origin 20 image pixels.
                    Dim StepX As Integer = CInt(XDiff / m_ZoomFactor)
                    Dim StepY As Integer = CInt(YDiff / m_ZoomFactor)
                    m_Origin.X += StepX
                    m_Origin.Y += StepY

                    '== Make sure the image is properly aligned to
                    '== the side or top after the pan occurs
                    CheckBounds()

                    '== Store off the new start position
                    If StepX <> 0 Then m_StartPoint.X = e.X
                    If StepY <> 0 Then m_StartPoint.Y = e.Y

                    '== Force redraw
                    Me.Invalidate()
                Else
                    Draw_Rectangle(e)
                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' The upper bounds are applied before the zero bounds. If the visible area is wider than the
    ''' image, the image is pinned at the top left. For example, a 500-pixel-wide image in a
    ''' 690-pixel client at zoom 1 gives a bound of -190, which is then raised to 0.
    ''' </summary>
    Private Sub CheckBounds()

        If m_OriginalImage Is Nothing Then Exit Sub

        If m_Origin.X < 0 Then m_Origin.X = 0
        If m_Origin.Y < 0 Then m_Origin.Y = 0
        If m_Origin.X > m_OriginalImage.Width - Me.ClientSize.Width / m_ZoomFactor Then
            m_Origin.X = m_OriginalImage.Width - Me.ClientSize.Width / m_ZoomFactor
        End If
        If m_Origin.Y > m_OriginalImage.Height - Me.ClientSize.Height / m_ZoomFactor Then
            m_Origin.Y = m_OriginalImage.Height - Me.ClientSize.Height / m_ZoomFactor
        End If
        If m_Origin.X < 0 Then m_Origin.X = 0
        If m_Origin.Y < 0 Then m_Origin.Y = 0

    End Sub

    Private Sub DrawingBoard_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp

        '== Only zoom if the user mouse-drags a selection
        '== on the screen.
        If Not m_OriginalImage Is Nothing Then
            If Not PanMode Then
                EndPoint = New Point(e.X, e.Y)

                ' Nothing here means Rectangle.Empty, so a click with no drag does not zoom.
                If Selected_Rectangle <> Nothing Then
                    ZoomSelection()
                Else
                    ' This leaves the cursor that MouseDown set.
                    Exit Sub
                End If
            End If

            Cursor = Cursors.Cross
        End If

    End Sub

    Private Sub ZoomSelection()

        If Not m_OriginalImage Is Nothing Then
            Try
                Dim newOrigin As Point
                Dim newZoom As Double

                ' The selection is in screen pixels, so dividing by the zoom turns it into image
                ' pixels that are added to the origin.
                newOrigin = New Point(Origin.X + Selected_Rectangle.X / ZoomFactor, Origin.Y + Selected_Rectangle.Y / ZoomFactor)

                ' The longer side of the selection decides the new zoom. A 200x100 selection at
                ' zoom 1 in a 690-pixel-wide client gives a zoom of 3.45.
                If Selected_Rectangle.Width > Selected_Rectangle.Height Then
                    newZoom = Me.ClientSize.Width / (Selected_Rectangle.Width / ZoomFactor)
                Else
                    newZoom = Me.ClientSize.Height / (Selected_Rectangle.Height / ZoomFactor)
                End If

                ' The origin is set before the zoom so the setter's CheckBounds clamps it against
                ' the new zoom.
                Origin = newOrigin
                ZoomFactor = newZoom
                ' Clearing the rectangle stops it from being drawn again.
                Selected_Rectangle = New Rectangle

            Catch ex As Exception

                Throw ex

            End Try

        End If
    End Sub

    Private Sub ImageViewer_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        If ZoomOnMouseWheel Then

            If e.Delta > 0 Then
                ZoomImage(True)
            ElseIf e.Delta < 0 Then
                ZoomImage(False)
            End If

        End If

    End Sub

    Public Sub RotateFlip(ByVal RotateFlipType As System.Drawing.RotateFlipType)
        If Not m_OriginalImage Is Nothing Then
            ' This rotates the stored bitmap in place.
            m_OriginalImage.RotateFlip(RotateFlipType)
            Me.Invalidate()
        End If
    End Sub

    Public Sub New()

        InitializeComponent()

        '== Prevent flickering
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Double buffering together with painting only in WM_PAINT prevents flicker while panning.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)

    End Sub

    Private Sub DrawingBoard_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize


        ComputeDrawingArea()
        If StretchImageToFit Then Me.Invalidate()

    End Sub

End Class
