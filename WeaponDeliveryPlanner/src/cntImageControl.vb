Option Strict Off
Option Explicit On

''' <summary>
''' The map view: a cntDrawingBoard (pan and zoom picture) with optional scroll bars. The mouse
''' events of the drawing board are raised as this control's own, so the main form can handle
''' cntMap.MouseMove, MouseClick and so on. Coordinates are the same, the board sits at 0,0.
''' </summary>
Public Class cntImageControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' DrawingBoard1 is public and WithEvents, so the handlers below can answer its
    ''' SetScrollPositions and mouse events, and outside code can reach the board directly.
    ''' </summary>
    Public WithEvents DrawingBoard1 As cntDrawingBoard
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents VScrollBar1 As VScrollBar
    Private m_ScrollbarsVisible As Boolean = True
    ''' <summary>
    ''' Re-entry guard shared by UpdateScrollBars and ScrollBar_Scroll: while one of them runs, the
    ''' other returns at once, so setting a bar's Value or the board's Origin does not loop back
    ''' into the first.
    ''' </summary>
    Private m_Scrolling As Boolean

    Public Sub New()
        DrawingBoard1 = New cntDrawingBoard()
        HScrollBar1 = New HScrollBar()
        VScrollBar1 = New VScrollBar()
        HScrollBar1.Dock = DockStyle.Bottom
        VScrollBar1.Dock = DockStyle.Right
        DrawingBoard1.Dock = DockStyle.Fill
        ' The Fill board is added first, so it is laid out last and takes only the space the two
        ' docked bars leave. The vertical bar is added last, so it docks first and spans the full
        ' height.
        Me.Controls.Add(DrawingBoard1)
        Me.Controls.Add(HScrollBar1)
        Me.Controls.Add(VScrollBar1)
        Me.Size = New Size(300, 300)
    End Sub

    Public Property Image() As Image
        Get
            Return DrawingBoard1.Image
        End Get
        Set(ByVal value As Image)
            DrawingBoard1.Image = value
            UpdateScrollBars()
        End Set
    End Property

    ' A background image is shown as the picture itself (as cntDrawingBoard does), so it pans and zooms.
    Public Shadows Property BackgroundImage() As Image
        Get
            ' The getter reads Image, not BackgroundImage, so reading this property back gives the
            ' picture the board shows.
            Return DrawingBoard1.Image
        End Get
        Set(ByVal value As Image)
            DrawingBoard1.BackgroundImage = value
            UpdateScrollBars()
        End Set
    End Property

    Public Property initialimage() As Image
        Get
            Return DrawingBoard1.initialimage
        End Get
        Set(ByVal value As Image)
            DrawingBoard1.initialimage = value
            UpdateScrollBars()
        End Set
    End Property

    Public Property Origin() As Point
        Get
            Return DrawingBoard1.Origin
        End Get
        Set(ByVal value As Point)
            ' UpdateScrollBars clamps only the bar values. The board keeps whatever Origin was
            ' set, negative ones included.
            DrawingBoard1.Origin = value
            UpdateScrollBars()
        End Set
    End Property

    Public Property ZoomFactor() As Double
        Get
            Return DrawingBoard1.ZoomFactor
        End Get
        Set(ByVal value As Double)
            DrawingBoard1.ZoomFactor = value
            UpdateScrollBars()
        End Set
    End Property

    Public Property PanMode() As Boolean
        Get
            Return DrawingBoard1.PanMode
        End Get
        Set(ByVal value As Boolean)
            ' None of these pass-through setters refresh the scroll bars. Only Image,
            ' BackgroundImage, initialimage, Origin, ZoomFactor and the zoom methods do.
            DrawingBoard1.PanMode = value
        End Set
    End Property

    Public Property PanButton() As MouseButtons
        Get
            Return DrawingBoard1.PanButton
        End Get
        Set(ByVal value As MouseButtons)
            DrawingBoard1.PanButton = value
        End Set
    End Property

    Public Property StretchImageToFit() As Boolean
        Get
            Return DrawingBoard1.StretchImageToFit
        End Get
        Set(ByVal value As Boolean)
            DrawingBoard1.StretchImageToFit = value
        End Set
    End Property

    Public Property ZoomOnMouseWheel() As Boolean
        Get
            Return DrawingBoard1.ZoomOnMouseWheel
        End Get
        Set(ByVal value As Boolean)
            DrawingBoard1.ZoomOnMouseWheel = value
        End Set
    End Property

    Public Property ScrollbarsVisible() As Boolean
        Get
            Return m_ScrollbarsVisible
        End Get
        Set(ByVal value As Boolean)
            ' Hiding the bars does not stop UpdateScrollBars, which keeps setting their ranges and
            ' values.
            m_ScrollbarsVisible = value
            HScrollBar1.Visible = value
            VScrollBar1.Visible = value
        End Set
    End Property

    Public Sub ZoomIn()
        DrawingBoard1.ZoomIn()
        UpdateScrollBars()
    End Sub

    Public Sub ZoomOut()
        DrawingBoard1.ZoomOut()
        UpdateScrollBars()
    End Sub

    Public Sub fittoscreen()
        DrawingBoard1.fittoscreen()
        UpdateScrollBars()
    End Sub

    ' The scroll bars span the image in image pixels; their value is the origin.
    Private Sub UpdateScrollBars()
        ' With no image, the bars keep whatever range and value they had before.
        If m_Scrolling OrElse DrawingBoard1.Image Is Nothing Then Return
        m_Scrolling = True
        Dim z As Double = DrawingBoard1.ZoomFactor
        Dim img As Image = DrawingBoard1.Image
        HScrollBar1.Maximum = Math.Max(0, img.Width)
        VScrollBar1.Maximum = Math.Max(0, img.Height)
        ' LargeChange is the visible width in image pixels. A board 400 pixels wide at zoom 2
        ' gives 200, so the thumb covers 200 image pixels. The Math.Max keeps it at least 1 at
        ' very high zoom.
        HScrollBar1.LargeChange = Math.Max(1, CInt(DrawingBoard1.ClientSize.Width / z))
        VScrollBar1.LargeChange = Math.Max(1, CInt(DrawingBoard1.ClientSize.Height / z))
        ' A scroll bar throws if Value is set outside Minimum..Maximum, so the origin is clamped
        ' first. An origin of −50 shows as 0, and one past the image width shows as Maximum.
        HScrollBar1.Value = Math.Min(Math.Max(0, DrawingBoard1.Origin.X), HScrollBar1.Maximum)
        VScrollBar1.Value = Math.Min(Math.Max(0, DrawingBoard1.Origin.Y), VScrollBar1.Maximum)
        m_Scrolling = False
    End Sub

    ''' <summary>
    ''' Keeps the bars in step whenever the board raises SetScrollPositions.
    ''' </summary>
    Private Sub DrawingBoard1_SetScrollPositions() Handles DrawingBoard1.SetScrollPositions
        UpdateScrollBars()
    End Sub

    Private Sub ScrollBar_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles HScrollBar1.Scroll, VScrollBar1.Scroll
        If m_Scrolling Then Return
        m_Scrolling = True
        ' The origin is always built from both bars, so scrolling one bar keeps the other axis
        ' where it was. The guard stays set while Origin is assigned, so any SetScrollPositions
        ' the board raises is ignored here.
        DrawingBoard1.Origin = New Point(HScrollBar1.Value, VScrollBar1.Value)
        m_Scrolling = False
    End Sub

    ' The drawing board's mouse events as this control's own
    Private Sub DrawingBoard1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DrawingBoard1.MouseMove
        ' Each handler passes e unchanged, so this control's subscribers get the board's
        ' coordinates, buttons, clicks and wheel delta as they are.
        Me.OnMouseMove(e)
    End Sub

    Private Sub DrawingBoard1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DrawingBoard1.MouseDown
        Me.OnMouseDown(e)
    End Sub

    Private Sub DrawingBoard1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DrawingBoard1.MouseUp
        Me.OnMouseUp(e)
    End Sub

    Private Sub DrawingBoard1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DrawingBoard1.MouseClick
        Me.OnMouseClick(e)
    End Sub

    Private Sub DrawingBoard1_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DrawingBoard1.MouseDoubleClick
        Me.OnMouseDoubleClick(e)
    End Sub

    Private Sub DrawingBoard1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DrawingBoard1.MouseEnter
        Me.OnMouseEnter(e)
    End Sub

    Private Sub DrawingBoard1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles DrawingBoard1.MouseLeave
        Me.OnMouseLeave(e)
    End Sub

End Class
