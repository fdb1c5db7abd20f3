' Builds a kneeboard of 16 left and 16 right pages and previews one page of each column at a time.
' Each page has a combo whose index is stored as the page's Nr in the caller's BoardLeft or
' BoardRight array. SetLeftPic and SetRightPic turn that Nr into a bitmap through one builder per
' purpose. The builders crop data-card and target-list images from fclsMain, load image files,
' draw text-only placeholder pages, or generate parking and ground charts through fclsParking and
' save them as PNG files. While blnLoading is set, the change handlers do nothing, so filling and
' pre-selecting the combos leaves the stored choices intact.
Imports System.IO
Imports BMSUtils

Public Class fclsKneeboardMulti

    ''' <summary>
    ''' CampLib instance used here only for FixName, which turns a runway's ParkingChart entry or an
    ''' airport's layout entry into the chart name written into the shared fclsMain fields.
    ''' </summary>
    Private L As New CampLib()
    ''' <summary>
    ''' True only inside Load while the combos are filled and pre-selected; every LeftChangeN,
    ''' RightChangeN, SetLeftPic and SetRightPic returns at once while it is set, so programmatic
    ''' index changes neither overwrite Nr nor render pages.
    ''' </summary>
    Private blnLoading As Boolean
    ''' <summary>
    ''' One entry per left page, where the index is the page number minus one. Nr holds the chosen
    ''' combo position (0 to 18) and File holds the picture path used when Nr is 1. The code reads
    ''' indices 0 to 15, so the array needs at least 16 entries before the form loads.
    ''' SetComboSelect tolerates a shorter array inside its Try, but SetDefault and SetLeftPic do
    ''' not.
    ''' </summary>
    Private m_Left() As fclsMain.Kneeboard
    ''' <summary>
    ''' Right-column counterpart of m_Left, with the same layout, indexing and 16-entry requirement.
    ''' </summary>
    Private m_Right() As fclsMain.Kneeboard
    ''' <summary>
    ''' Each value selects the strParkingChart slot, the runway entry and the ParkingLoc call that
    ''' GetParkChart uses; GetParkChart handles only the values 0 to 3.
    ''' </summary>
    Private m_DepRwy, m_ArrRwy, m_AltnRwy As Integer  'Runways exist 0 , 1 , 2 , 3 
    ''' <summary>
    ''' Path of the picture last confirmed in the browse dialog; the insert buttons copy it into a
    ''' page's File.
    ''' </summary>
    Private m_LastFile As String

    ''' <summary>
    ''' The setter keeps the array reference itself, so every Nr or File change made on this form is
    ''' made directly in the caller's array.
    ''' </summary>
    Public Property BoardLeft() As fclsMain.Kneeboard()
        Get
            Return m_Left
        End Get
        Set(ByVal value As fclsMain.Kneeboard())
            m_Left = value
        End Set
    End Property

    ''' <summary>
    ''' Same reference sharing as BoardLeft, for the right column.
    ''' </summary>
    Public Property BoardRight() As fclsMain.Kneeboard()
        Get
            Return m_Right
        End Get
        Set(ByVal value As fclsMain.Kneeboard())
            m_Right = value
        End Set
    End Property

    ''' <summary>
    ''' Serves as the start file and folder of the browse dialog and as the value the insert buttons
    ''' write into a page; btnBrowsePicture replaces a path that does not exist before opening the
    ''' dialog.
    ''' </summary>
    Public Property LastFile() As String
        Get
            Return m_LastFile
        End Get
        Set(ByVal value As String)
            m_LastFile = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as String over an Integer field, so the setter converts the text implicitly: "2"
    ''' stores 2, and text that is not numeric raises a cast error. The getter returns the number as
    ''' digits.
    ''' </summary>
    Public Property DepRwy() As String
        Get
            Return m_DepRwy
        End Get
        Set(ByVal value As String)
            m_DepRwy = value
        End Set
    End Property

    ''' <summary>
    ''' Same String-to-Integer conversion as DepRwy; the value feeds GetParkChart for arrival park
    ''' charts.
    ''' </summary>
    Public Property ArrRwy() As String
        Get
            Return m_ArrRwy
        End Get
        Set(ByVal value As String)
            m_ArrRwy = value
        End Set
    End Property

    ''' <summary>
    ''' Same conversion as DepRwy; the value feeds GetParkChart for alternate park charts.
    ''' </summary>
    Public Property AltnRwy() As String
        Get
            Return m_AltnRwy
        End Get
        Set(ByVal value As String)
            m_AltnRwy = value
        End Set
    End Property

    ''' <summary>
    ''' The flag must be set before FillCombo. Clearing, refilling and pre-selecting the 32 combos
    ''' raises SelectedIndexChanged, and without the guard the handlers would store interim indices
    ''' such as -1 over the saved Nr values.
    ''' </summary>
    Private Sub fclsKneeboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        blnLoading = True
        FillCombo()
        SetComboSelect()
        ' The flag is cleared before rendering because SetLeftPic and SetRightPic also return
        ' while it is set.
        blnLoading = False
        ' Only page 1 of each column is rendered on open. Exceptions, for example from a missing
        ' array or a failing builder, are swallowed so that the form still appears.
        Try
            SetLeftPic(0)
        Catch ex As Exception

        End Try
        ' Kept in its own Try so that a failure on the left page does not prevent the right page
        ' from rendering.
        Try
            SetRightPic(0)
        Catch ex As Exception

        End Try
        cboLeft2.Focus()
    End Sub


    ''' <summary>
    ''' Each Click handler routes to the same LeftChangeN as the matching SelectedIndexChanged
    ''' handler. Clicking a combo therefore re-renders its page even when the same item is picked
    ''' again, which raises no index change.
    ''' </summary>
    Private Sub cboLeft1_Click(sender As Object, e As EventArgs) Handles cboLeft1.Click
        LeftChange1()
    End Sub

    Private Sub cboLeft2_Click(sender As Object, e As EventArgs) Handles cboLeft2.Click
        LeftChange2()
    End Sub


    Private Sub cboLeft3_Click(sender As Object, e As EventArgs) Handles cboLeft3.Click
        LeftChange3()
    End Sub

    Private Sub cboLeft4_Click(sender As Object, e As EventArgs) Handles cboLeft4.Click
        LeftChange4()
    End Sub

    Private Sub cboLeft5_Click(sender As Object, e As EventArgs) Handles cboLeft5.Click
        LeftChange5()
    End Sub

    Private Sub cboLeft6_Click(sender As Object, e As EventArgs) Handles cboLeft6.Click
        LeftChange6()
    End Sub

    Private Sub cboLeft7_Click(sender As Object, e As EventArgs) Handles cboLeft7.Click
        LeftChange7()
    End Sub

    Private Sub cboLeft8_Click(sender As Object, e As EventArgs) Handles cboLeft8.Click
        LeftChange8()
    End Sub

    Private Sub cboLeft9_Click(sender As Object, e As EventArgs) Handles cboLeft9.Click
        LeftChange9()
    End Sub

    Private Sub cboLeft10_Click(sender As Object, e As EventArgs) Handles cboLeft10.Click
        LeftChange10()
    End Sub

    Private Sub cboLeft11_Click(sender As Object, e As EventArgs) Handles cboLeft11.Click
        LeftChange11()
    End Sub

    Private Sub cboLeft12_Click(sender As Object, e As EventArgs) Handles cboLeft12.Click
        LeftChange12()
    End Sub

    Private Sub cboLeft13_Click(sender As Object, e As EventArgs) Handles cboLeft13.Click
        LeftChange13()
    End Sub

    Private Sub cboLeft14_Click(sender As Object, e As EventArgs) Handles cboLeft14.Click
        LeftChange14()
    End Sub

    Private Sub cboLeft15_Click(sender As Object, e As EventArgs) Handles cboLeft15.Click
        LeftChange15()
    End Sub

    Private Sub cboLeft16_Click(sender As Object, e As EventArgs) Handles cboLeft16.Click
        LeftChange16()
    End Sub

    ''' <summary>
    ''' Also raised by programmatic SelectedIndex assignments, from SetComboSelect and the insert
    ''' buttons, when the flag is clear; that is how those paths get the page re-rendered.
    ''' </summary>
    Private Sub cboLeft1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft1.SelectedIndexChanged
        LeftChange1()
    End Sub

    Private Sub cboLeft2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft2.SelectedIndexChanged
        LeftChange2()
    End Sub

    Private Sub cboLeft3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft3.SelectedIndexChanged
        LeftChange3()
    End Sub

    Private Sub cboLeft4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft4.SelectedIndexChanged
        LeftChange4()
    End Sub

    Private Sub cboLeft5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft5.SelectedIndexChanged
        LeftChange5()
    End Sub

    Private Sub cboLeft6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft6.SelectedIndexChanged
        LeftChange6()
    End Sub

    Private Sub cboLeft7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft7.SelectedIndexChanged
        LeftChange7()
    End Sub

    Private Sub cboLeft8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft8.SelectedIndexChanged
        LeftChange8()
    End Sub

    Private Sub cboLeft9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft9.SelectedIndexChanged
        LeftChange9()
    End Sub

    Private Sub cboLeft10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft10.SelectedIndexChanged
        LeftChange10()
    End Sub

    Private Sub cboLeft11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft11.SelectedIndexChanged
        LeftChange11()
    End Sub

    Private Sub cboLeft12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft12.SelectedIndexChanged
        LeftChange12()
    End Sub

    Private Sub cboLeft13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft13.SelectedIndexChanged
        LeftChange13()
    End Sub

    Private Sub cboLeft14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft14.SelectedIndexChanged
        LeftChange14()
    End Sub

    Private Sub cboLeft15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft15.SelectedIndexChanged
        LeftChange15()
    End Sub

    Private Sub cboLeft16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLeft16.SelectedIndexChanged
        LeftChange16()
    End Sub

    ''' <summary>
    ''' Right-column Click handlers mirror the left ones and reach RightChangeN for the same page
    ''' number.
    ''' </summary>
    Private Sub cboRight1_Click(sender As Object, e As EventArgs) Handles cboRight1.Click
        RightChange1()
    End Sub

    Private Sub cboRight2_Click(sender As Object, e As EventArgs) Handles cboRight2.Click
        RightChange2()
    End Sub

    Private Sub cboRight3_Click(sender As Object, e As EventArgs) Handles cboRight3.Click
        RightChange3()
    End Sub

    Private Sub cboRight4_Click(sender As Object, e As EventArgs) Handles cboRight4.Click
        RightChange4()
    End Sub

    Private Sub cboRight5_Click(sender As Object, e As EventArgs) Handles cboRight5.Click
        RightChange5()
    End Sub

    Private Sub cboRight6_Click(sender As Object, e As EventArgs) Handles cboRight6.Click
        RightChange6()
    End Sub

    Private Sub cboRight7_Click(sender As Object, e As EventArgs) Handles cboRight7.Click
        RightChange7()
    End Sub

    Private Sub cboRight8_Click(sender As Object, e As EventArgs) Handles cboRight8.Click
        RightChange8()
    End Sub

    Private Sub cboRight9_Click(sender As Object, e As EventArgs) Handles cboRight9.Click
        RightChange9()
    End Sub

    Private Sub cboRight10_Click(sender As Object, e As EventArgs) Handles cboRight10.Click
        RightChange10()
    End Sub

    Private Sub cboRight11_Click(sender As Object, e As EventArgs) Handles cboRight11.Click
        RightChange11()
    End Sub

    Private Sub cboRight12_Click(sender As Object, e As EventArgs) Handles cboRight12.Click
        RightChange12()
    End Sub

    Private Sub cboRight13_Click(sender As Object, e As EventArgs) Handles cboRight13.Click
        RightChange13()
    End Sub

    Private Sub cboRight14_Click(sender As Object, e As EventArgs) Handles cboRight14.Click
        RightChange14()
    End Sub

    Private Sub cboRight15_Click(sender As Object, e As EventArgs) Handles cboRight15.Click
        RightChange15()
    End Sub

    Private Sub cboRight16_Click(sender As Object, e As EventArgs) Handles cboRight16.Click
        RightChange16()
    End Sub

    ''' <summary>
    ''' Right-column index-change handlers; as on the left, they also fire for programmatic
    ''' selections from SetComboSelect and btnRightInsert.
    ''' </summary>
    Private Sub cboRight1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight1.SelectedIndexChanged
        RightChange1()
    End Sub

    Private Sub cboRight2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight2.SelectedIndexChanged
        RightChange2()
    End Sub

    Private Sub cboRight3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight3.SelectedIndexChanged
        RightChange3()
    End Sub

    Private Sub cboRight4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight4.SelectedIndexChanged
        RightChange4()
    End Sub


    Private Sub cboRight5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight5.SelectedIndexChanged
        RightChange5()
    End Sub

    Private Sub cboRight6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight6.SelectedIndexChanged
        RightChange6()
    End Sub

    Private Sub cboRight7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight7.SelectedIndexChanged
        RightChange7()
    End Sub

    Private Sub cboRight8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight8.SelectedIndexChanged
        RightChange8()
    End Sub

    Private Sub cboRight9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight9.SelectedIndexChanged
        RightChange9()
    End Sub

    Private Sub cboRight10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight10.SelectedIndexChanged
        RightChange10()
    End Sub

    Private Sub cboRight11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight11.SelectedIndexChanged
        RightChange11()
    End Sub

    Private Sub cboRight12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight12.SelectedIndexChanged
        RightChange12()
    End Sub

    Private Sub cboRight13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight13.SelectedIndexChanged
        RightChange13()
    End Sub

    Private Sub cboRight14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight14.SelectedIndexChanged
        RightChange14()
    End Sub

    Private Sub cboRight15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight15.SelectedIndexChanged
        RightChange15()
    End Sub

    Private Sub cboRight16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRight16.SelectedIndexChanged
        RightChange16()
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture, remembers it in LastFile and shows it in the preview group.
    ''' The picture only reaches a page when btnLeftInsert or btnRightInsert is pressed afterwards.
    ''' </summary>
    Private Sub btnBrowsePicture_Click(sender As Object, e As EventArgs) Handles btnBrowsePicture.Click
        Dim OpenDial As New OpenFileDialog

        Dim f As String
        Dim intFilter As Integer
        Dim x As Bitmap
        ' Without an existing file, the dialog starts at test.jpg in the last Falcon folder, which
        ' also makes FilterIndex 1 (jpg) the starting filter.
        If Not File.Exists(LastFile) Then
            LastFile = fclsMain.strLastFalconDir & "\test.jpg"
        End If
        ' Maps the extension to a 1-based FilterIndex that must follow the order of the Filter
        ' string below. For example, "C:\pics\a.PNG" lowers to ".png" and gives 2, and any
        ' unlisted extension falls back to 1.
        Select Case LCase(Path.GetExtension(LastFile))

            Case ".jpg"
                intFilter = 1
            Case ".png"
                intFilter = 2
            Case ".bmp"
                intFilter = 3
            Case ".dds"
                intFilter = 4
            Case Else
                intFilter = 1
        End Select

        OpenDial.Title = "Open picture"
        ' The folder of LastFile becomes the initial directory, so the next browse reopens where
        ' the previous one ended.
        OpenDial.FileName = LastFile
        OpenDial.InitialDirectory = Path.GetDirectoryName(LastFile)
        OpenDial.DefaultExt = LCase(Path.GetExtension(LastFile))
        ' The four pairs appear in the same order as the intFilter numbers above: jpg=1, png=2,
        ' bmp=3, dds=4.
        OpenDial.Filter = "(*.jpg)|*.jpg|(*.png)|*.png|(*.bmp)|*.bmp|(*.dds)|*.dds"
        OpenDial.FilterIndex = intFilter
        OpenDial.Multiselect = False
        OpenDial.ValidateNames = True
        If OpenDial.ShowDialog() = DialogResult.OK Then
            f = OpenDial.FileName
            ' LastFile changes only for a confirmed, existing file; a cancelled dialog keeps the
            ' earlier path.
            If File.Exists(f) Then
                LastFile = f
                Select Case LCase(Path.GetExtension(f))

                    ' GDI+ cannot decode DDS, so these files go through the DevIL loader, while
                    ' every other extension goes through Image.FromStream.
                    Case ".dds"
                        x = DevIL.DevIL.LoadBitmap(f)
                    Case Else
                        ' The bytes are read into memory so that the file on disk is not held open
                        ' by the image; the MemoryStream is not disposed because a GDI+ image
                        ' needs its stream for as long as it lives.
                        x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(f)))
                End Select
                ' A load that returns Nothing leaves the previous preview image in place, but the
                ' preview group is still shown.
                If x IsNot Nothing Then
                    pnlPreview.BackgroundImage = x
                End If
                ' The group is brought in front of the page panels so that the picture and the
                ' insert buttons are visible over them.
                grpPreview.BringToFront()
                grpPreview.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assigns LastFile to the left page chosen in numPage, then selects "Selected Picture" in that
    ''' page's combo so that the page is rendered from the file.
    ''' </summary>
    Private Sub btnLeftInsert_Click(sender As Object, e As EventArgs) Handles btnLeftInsert.Click
        ' numPage.Value is 1-based, so it is reduced by one to index the array; page 3 writes
        ' m_Left(2).File.
        m_Left(numPage.Value - 1).File = LastFile
        grpPreview.Visible = False
        ' Setting index 1 raises SelectedIndexChanged, which runs LeftChangeN: it stores Nr = 1
        ' and SetLeftPic draws the page through GetSelectedPic. A page value outside 1 to 16
        ' changes no combo.
        Select Case numPage.Value
            Case 1
                cboLeft1.SelectedIndex = 1
            Case 2
                cboLeft2.SelectedIndex = 1
            Case 3
                cboLeft3.SelectedIndex = 1
            Case 4
                cboLeft4.SelectedIndex = 1
            Case 5
                cboLeft5.SelectedIndex = 1
            Case 6
                cboLeft6.SelectedIndex = 1
            Case 7
                cboLeft7.SelectedIndex = 1
            Case 8
                cboLeft8.SelectedIndex = 1
            Case 9
                cboLeft9.SelectedIndex = 1
            Case 10
                cboLeft10.SelectedIndex = 1
            Case 11
                cboLeft11.SelectedIndex = 1
            Case 12
                cboLeft12.SelectedIndex = 1
            Case 13
                cboLeft13.SelectedIndex = 1
            Case 14
                cboLeft14.SelectedIndex = 1
            Case 15
                cboLeft15.SelectedIndex = 1
            Case 16
                cboLeft16.SelectedIndex = 1
        End Select

    End Sub

    ''' <summary>
    ''' Right-column counterpart of btnLeftInsert: it writes LastFile into m_Right and selects
    ''' "Selected Picture" for page numPage.
    ''' </summary>
    Private Sub btnRightInsert_Click(sender As Object, e As EventArgs) Handles btnRightInsert.Click
        ' Page 5 writes m_Right(4).File; the combo change below then stores Nr = 1 for that page
        ' through RightChangeN.
        m_Right(numPage.Value - 1).File = LastFile
        grpPreview.Visible = False
        Select Case numPage.Value
            Case 1
                cboRight1.SelectedIndex = 1
            Case 2
                cboRight2.SelectedIndex = 1
            Case 3
                cboRight3.SelectedIndex = 1
            Case 4
                cboRight4.SelectedIndex = 1
            Case 5
                cboRight5.SelectedIndex = 1
            Case 6
                cboRight6.SelectedIndex = 1
            Case 7
                cboRight7.SelectedIndex = 1
            Case 8
                cboRight8.SelectedIndex = 1
            Case 9
                cboRight9.SelectedIndex = 1
            Case 10
                cboRight10.SelectedIndex = 1
            Case 11
                cboRight11.SelectedIndex = 1
            Case 12
                cboRight12.SelectedIndex = 1
            Case 13
                cboRight13.SelectedIndex = 1
            Case 14
                cboRight14.SelectedIndex = 1
            Case 15
                cboRight15.SelectedIndex = 1
            Case 16
                cboRight16.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' Hides the preview only; LastFile keeps the picked file, so a later insert still uses it.
    ''' </summary>
    Private Sub btnCancelPreview_Click(sender As Object, e As EventArgs) Handles btnCancelPreview.Click
        grpPreview.Visible = False
    End Sub

    ''' <summary>
    ''' Resets both columns to the preset layout, updates the combos, and then shows page 2 of each
    ''' column.
    ''' </summary>
    Private Sub btnSetDefault_Click(sender As Object, e As EventArgs) Handles btnSetDefault.Click
        SetDefault()
        ' The flag is clear here, so each combo whose index actually changes raises its handler
        ' and renders that page in turn. Combos already at the preset value raise no event.
        SetComboSelect()
        ' The argument is a page index, so 1 displays page 2, and the label reads "2: …".
        SetLeftPic(1)
        SetRightPic(1)
    End Sub

    ''' <summary>
    ''' Fills all 32 combos with the same 19 purposes. A purpose's position in this list is the Nr
    ''' code that SetLeftPic and SetRightPic switch on and that the arrays store, so inserting or
    ''' reordering entries changes the meaning of every stored page.
    ''' </summary>
    Private Sub FillCombo()
        ' The upper bound is 18, so the array has 19 elements, indices 0 to 18.
        Dim Purposes(18) As String

        Purposes(0) = "Don't change"
        Purposes(1) = "Selected Picture"
        Purposes(2) = "Blank"
        Purposes(3) = "Intel Briefing"
        Purposes(4) = "Weather List"
        Purposes(5) = "Datacard Left"
        Purposes(6) = "Datacard Right"
        Purposes(7) = "Coordination Left"
        Purposes(8) = "Coordination Right"
        Purposes(9) = "Map"
        Purposes(10) = "TargetList Left"
        Purposes(11) = "TargetList Right"
        Purposes(12) = "Depart Park Chart"
        Purposes(13) = "Depart GND Chart"
        Purposes(14) = "Arrival Park Chart"
        Purposes(15) = "Arrival GND Chart"
        Purposes(16) = "Alernate Park Chart"
        Purposes(17) = "Alernate GND Chart"
        Purposes(18) = "Airport Schedule"
        ' Clearing first keeps repeated calls from appending a second copy of the list.
        cboLeft1.Items.Clear()
        cboLeft2.Items.Clear()
        cboLeft3.Items.Clear()
        cboLeft4.Items.Clear()
        cboLeft5.Items.Clear()
        cboLeft6.Items.Clear()
        cboLeft7.Items.Clear()
        cboLeft8.Items.Clear()
        cboLeft9.Items.Clear()
        cboLeft10.Items.Clear()
        cboLeft11.Items.Clear()
        cboLeft12.Items.Clear()
        cboLeft13.Items.Clear()
        cboLeft14.Items.Clear()
        cboLeft15.Items.Clear()
        cboLeft16.Items.Clear()
        cboRight1.Items.Clear()
        cboRight2.Items.Clear()
        cboRight3.Items.Clear()
        cboRight4.Items.Clear()
        cboRight5.Items.Clear()
        cboRight6.Items.Clear()
        cboRight7.Items.Clear()
        cboRight8.Items.Clear()
        cboRight9.Items.Clear()
        cboRight10.Items.Clear()
        cboRight11.Items.Clear()
        cboRight12.Items.Clear()
        cboRight13.Items.Clear()
        cboRight14.Items.Clear()
        cboRight15.Items.Clear()
        cboRight16.Items.Clear()
        ' Purposes.Length is 19, so every combo receives items 0 to 18 in the same order.
        For i As Integer = 0 To Purposes.Length - 1
            cboLeft1.Items.Add(Purposes(i))
            cboLeft2.Items.Add(Purposes(i))
            cboLeft3.Items.Add(Purposes(i))
            cboLeft4.Items.Add(Purposes(i))
            cboLeft5.Items.Add(Purposes(i))
            cboLeft6.Items.Add(Purposes(i))
            cboLeft7.Items.Add(Purposes(i))
            cboLeft8.Items.Add(Purposes(i))
            cboLeft9.Items.Add(Purposes(i))
            cboLeft10.Items.Add(Purposes(i))
            cboLeft11.Items.Add(Purposes(i))
            cboLeft12.Items.Add(Purposes(i))
            cboLeft13.Items.Add(Purposes(i))
            cboLeft14.Items.Add(Purposes(i))
            cboLeft15.Items.Add(Purposes(i))
            cboLeft16.Items.Add(Purposes(i))
            cboRight1.Items.Add(Purposes(i))
            cboRight2.Items.Add(Purposes(i))
            cboRight3.Items.Add(Purposes(i))
            cboRight4.Items.Add(Purposes(i))
            cboRight5.Items.Add(Purposes(i))
            cboRight6.Items.Add(Purposes(i))
            cboRight7.Items.Add(Purposes(i))
            cboRight8.Items.Add(Purposes(i))
            cboRight9.Items.Add(Purposes(i))
            cboRight10.Items.Add(Purposes(i))
            cboRight11.Items.Add(Purposes(i))
            cboRight12.Items.Add(Purposes(i))
            cboRight13.Items.Add(Purposes(i))
            cboRight14.Items.Add(Purposes(i))
            cboRight15.Items.Add(Purposes(i))
            cboRight16.Items.Add(Purposes(i))
        Next
    End Sub

    ''' <summary>
    ''' Moves the stored Nr of each page into its combo. Each column has its own Try: a missing
    ''' array element or an Nr outside -1 to 18 raises an exception that skips the rest of that
    ''' column only.
    ''' </summary>
    Private Sub SetComboSelect()
        Try
            cboLeft1.SelectedIndex = m_Left(0).Nr
            cboLeft2.SelectedIndex = m_Left(1).Nr
            cboLeft3.SelectedIndex = m_Left(2).Nr
            cboLeft4.SelectedIndex = m_Left(3).Nr
            cboLeft5.SelectedIndex = m_Left(4).Nr
            cboLeft6.SelectedIndex = m_Left(5).Nr
            cboLeft7.SelectedIndex = m_Left(6).Nr
            cboLeft8.SelectedIndex = m_Left(7).Nr
            cboLeft9.SelectedIndex = m_Left(8).Nr
            cboLeft10.SelectedIndex = m_Left(9).Nr
            cboLeft11.SelectedIndex = m_Left(10).Nr
            cboLeft12.SelectedIndex = m_Left(11).Nr
            cboLeft13.SelectedIndex = m_Left(12).Nr
            cboLeft14.SelectedIndex = m_Left(13).Nr
            cboLeft15.SelectedIndex = m_Left(14).Nr
            cboLeft16.SelectedIndex = m_Left(15).Nr
        Catch ex As Exception

        End Try
        ' The right column is attempted even when the left column failed part way.
        Try
            cboRight1.SelectedIndex = m_Right(0).Nr
            cboRight2.SelectedIndex = m_Right(1).Nr
            cboRight3.SelectedIndex = m_Right(2).Nr
            cboRight4.SelectedIndex = m_Right(3).Nr
            cboRight5.SelectedIndex = m_Right(4).Nr
            cboRight6.SelectedIndex = m_Right(5).Nr
            cboRight7.SelectedIndex = m_Right(6).Nr
            cboRight8.SelectedIndex = m_Right(7).Nr
            cboRight9.SelectedIndex = m_Right(8).Nr
            cboRight10.SelectedIndex = m_Right(9).Nr
            cboRight11.SelectedIndex = m_Right(10).Nr
            cboRight12.SelectedIndex = m_Right(11).Nr
            cboRight13.SelectedIndex = m_Right(12).Nr
            cboRight14.SelectedIndex = m_Right(13).Nr
            cboRight15.SelectedIndex = m_Right(14).Nr
            cboRight16.SelectedIndex = m_Right(15).Nr
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the preset purpose codes (positions in FillCombo) into both arrays. It has no Try, so
    ''' both arrays must already hold 16 entries.
    ''' </summary>
    Private Sub SetDefault()
        ' Left pages 1 to 10 get Intel, Datacard Left, Coordination Left, Map, Depart Park, Depart
        ' GND, Arrival GND, Arrival Park, Alternate GND and Alternate Park; pages 11 to 16 get 0,
        ' which renders the original page.
        m_Left(0).Nr = 3
        m_Left(1).Nr = 5
        m_Left(2).Nr = 7
        m_Left(3).Nr = 9
        m_Left(4).Nr = 12
        m_Left(5).Nr = 13
        m_Left(6).Nr = 15
        m_Left(7).Nr = 14
        m_Left(8).Nr = 17
        m_Left(9).Nr = 16
        m_Left(10).Nr = 0
        m_Left(11).Nr = 0
        m_Left(12).Nr = 0
        m_Left(13).Nr = 0
        m_Left(14).Nr = 0
        m_Left(15).Nr = 0

        ' Right pages 1 to 5 get Weather, Datacard Right, Coordination Right, TargetList Left and
        ' TargetList Right; the other eleven get 0.
        m_Right(0).Nr = 4
        m_Right(1).Nr = 6
        m_Right(2).Nr = 8
        m_Right(3).Nr = 10
        m_Right(4).Nr = 11
        m_Right(5).Nr = 0
        m_Right(6).Nr = 0
        m_Right(7).Nr = 0
        m_Right(8).Nr = 0
        m_Right(9).Nr = 0
        m_Right(10).Nr = 0
        m_Right(11).Nr = 0
        m_Right(12).Nr = 0
        m_Right(13).Nr = 0
        m_Right(14).Nr = 0
        m_Right(15).Nr = 0

    End Sub

    ''' <summary>
    ''' Renders left page Nr (0-based) from its stored purpose code and shows it in pnlLeft, with
    ''' the page number and purpose in lblShowingLeft.
    ''' </summary>
    Private Sub SetLeftPic(Nr As Integer)
        Dim x As Bitmap = Nothing
        Dim intDoCrop As Integer

        ' Also called by Load's Try before the flag is cleared? No: Load clears the flag first, so
        ' this guard stops only renders requested during the combo setup.
        If blnLoading Then
            Exit Sub
        End If
        ' intDoCrop is the 1-based page number; index 0 becomes 1. It labels the page, feeds the
        ' "Page n" text of placeholder pages, and is passed to the chart builders for their
        ' not-found pages.
        intDoCrop = Nr + 1
        ' The case numbers are the FillCombo positions, so case 9 is "Map" in the combo and GetMap
        ' here. Position 0 reads "Don't change" in the combo and renders the original page image.
        Select Case m_Left(Nr).Nr
            Case 0
                '0 : Original
                x = GetOriginal(Nr, True) 'GetOriginal
                lblShowingLeft.Text = intDoCrop & ": Original"
            Case 1
                '1 : Selected Picture 'GetSelectedPic
                x = GetSelectedPic(Nr, True)
                lblShowingLeft.Text = intDoCrop & ": Selected Picture"
            Case 2
                '2 : Blank 'Blank
                x = GetBlank(intDoCrop)
                lblShowingLeft.Text = intDoCrop & ": Blank"
            Case 3
                '3 : Intel 'CreateJpgBriefing
                x = GetIntel()
                lblShowingLeft.Text = intDoCrop & ": Intel"
            Case 4
                '4 : Weather 'GetWeather
                x = GetWeather(intDoCrop)
                lblShowingLeft.Text = intDoCrop & ": Weather"
            Case 5
                '5 : Datacard Left 'GetDataCardL
                x = GetDataCardLeft()
                lblShowingLeft.Text = intDoCrop & ": Datacard Left"
            Case 6
                '6 : Datacard Right 'GetDataCardRight()
                x = GetDataCardRight()
                lblShowingLeft.Text = intDoCrop & ": Datacard Right"
            Case 7
                '7 : Coordination Left 'GetCommCardLeft
                x = GetCommCardLeft()
                lblShowingLeft.Text = intDoCrop & ": CommCard Left"
            Case 8
                '8 : Coordination Right 'GetCommCardRight
                x = GetCommCardRight()
                lblShowingLeft.Text = intDoCrop & ": CommCard Right"
            Case 9
                '9 : Map 'CreateSaveMapA5()
                x = GetMap()
                lblShowingLeft.Text = intDoCrop & ": Map"
            Case 10
                '10 : Tgt List 1 Left 'GetTargetListLeft
                x = GetTargetListLeft()
                lblShowingLeft.Text = intDoCrop & ": TargetList Left"
            Case 11
                '11 : Tgt List 2 Right 'GetTargetListRight
                x = GetTargetListRight()
                lblShowingLeft.Text = intDoCrop & ": TargetList Right"
            Case 12
                '12 : Departure Parking 'GetParkChart
                x = GetParkChart(0, m_DepRwy, intDoCrop, True)
                lblShowingLeft.Text = intDoCrop & ": Dep Park Chart"
            Case 13
                '13 : Departure Ground Chart 'GetGroundChart
                x = GetGroundChart(0, intDoCrop, True)
                lblShowingLeft.Text = intDoCrop & ": Dep Ground Chart"
            Case 14
                '14 : Arrival Parking 'GetParkChart
                x = GetParkChart(1, m_ArrRwy, intDoCrop, True)
                lblShowingLeft.Text = intDoCrop & ": Arr Park Chart"
            Case 15
                '15 : Arrival Ground Chart 'GetGroundChart
                x = GetGroundChart(1, intDoCrop, True)
                lblShowingLeft.Text = intDoCrop & ": Arr Ground Chart"
            Case 16
                '16 : Alternate Parking 'GetParkChart
                x = GetParkChart(2, m_AltnRwy, intDoCrop, True)
                lblShowingLeft.Text = intDoCrop & ": Altn Park Chart"
            Case 17
                '17 : Alternate Ground Chart 'GetGroundChart
                x = GetGroundChart(2, intDoCrop, True)
                lblShowingLeft.Text = intDoCrop & ": Altn Ground Chart"
            Case 18
                '18 : Airport Schedule
                x = GetAirportSchedule(intDoCrop)
                lblShowingLeft.Text = intDoCrop & ": Airport Schedule"
            ' Reached for -1, when the combo has no selection: x stays Nothing, so only the label
            ' changes and the panel keeps its previous image.
            Case Else


                lblShowingLeft.Text = intDoCrop & " "
        End Select

        ' Builders that yield Nothing, such as a missing selected picture or a chart that could
        ' not be built, leave the panel showing the previous page image.
        If x IsNot Nothing Then
            pnlLeft.BackgroundImage = x
        End If

    End Sub

    ''' <summary>
    ''' Right-column twin of SetLeftPic. The only other differences are that False selects the right
    ''' half in GetOriginal and the right file in GetSelectedPic, and that charts turn clockwise.
    ''' </summary>
    Private Sub SetRightPic(Nr As Integer)
        Dim x As Bitmap = Nothing
        Dim intDoCrop As Integer

        If blnLoading Then
            Exit Sub
        End If
        intDoCrop = Nr + 1
        Select Case m_Right(Nr).Nr
            Case 0
                '0 : Original
                x = GetOriginal(Nr, False) 'GetOriginal
                lblShowingRight.Text = intDoCrop & ": Original"
            Case 1
                '1 : Selected Picture 'GetSelectedPic
                x = GetSelectedPic(Nr, False)
                lblShowingRight.Text = intDoCrop & ": Selected Picture"
            Case 2
                '2 : Blank 'Blank
                x = GetBlank(intDoCrop)
                lblShowingRight.Text = intDoCrop & ": Blank"
            Case 3
                '3 : Intel 'CreateJpgBriefing
                x = GetIntel()
                lblShowingRight.Text = intDoCrop & ": Intel"
            Case 4
                '4 : Weather 'GetWeather
                x = GetWeather(intDoCrop)
                lblShowingRight.Text = intDoCrop & ": Weather"
            Case 5
                '5 : Datacard Left 'GetDataCardL
                x = GetDataCardLeft()
                lblShowingRight.Text = intDoCrop & ": Datacard Left"
            Case 6
                '6 : Datacard Right 'GetDataCardRight()
                x = GetDataCardRight()
                lblShowingRight.Text = intDoCrop & ": Datacard Right"
            Case 7
                '7 : CommCard Left 'GetCommCardLeft
                x = GetCommCardLeft()
                lblShowingRight.Text = intDoCrop & ": CommCard Left"
            Case 8
                '8 : Coordination Right 'GetCommCardRight
                x = GetCommCardRight()
                lblShowingRight.Text = intDoCrop & ": CommCard Right"
            Case 9
                '9 : Map 'CreateSaveMapA5()
                x = GetMap()
                lblShowingRight.Text = intDoCrop & ": Map"
            Case 10
                '10 : Tgt List 1 Left 'GetTargetListLeft
                x = GetTargetListLeft()
                lblShowingRight.Text = intDoCrop & ": TargetList Left"
            Case 11
                '11 : Tgt List 2 Right 'GetTargetListRight
                x = GetTargetListRight()
                lblShowingRight.Text = intDoCrop & ": TargetList Right"
            Case 12
                '12 : Departure Parking 'GetParkChart
                x = GetParkChart(0, m_DepRwy, intDoCrop, False)
                lblShowingRight.Text = intDoCrop & ": Dep Park Chart"
            Case 13
                '13 : Departure Ground Chart 'GetGroundChart
                x = GetGroundChart(0, intDoCrop, False)
                lblShowingRight.Text = intDoCrop & ": Dep Ground Chart"
            Case 14
                '14 : Arrival Parking 'GetParkChart
                x = GetParkChart(1, m_ArrRwy, intDoCrop, False)
                lblShowingRight.Text = intDoCrop & ": Arr Park Chart"
            Case 15
                '15 : Arrival Ground Chart 'GetGroundChart
                x = GetGroundChart(1, intDoCrop, False)
                lblShowingRight.Text = intDoCrop & ": Arr Ground Chart"
            Case 16
                '16 : Alternate Parking 'GetParkChart
                x = GetParkChart(2, m_AltnRwy, intDoCrop, False)
                lblShowingRight.Text = intDoCrop & ": Altn Park Chart"
            Case 17
                '17 : Alternate Ground Chart 'GetGroundChart
                x = GetGroundChart(2, intDoCrop, False)
                lblShowingRight.Text = intDoCrop & ": Altn Ground Chart"
            Case 18
                '18 : Airport Schedule
                x = GetAirportSchedule(intDoCrop)
                lblShowingRight.Text = intDoCrop & ": Airport Schedule"
            ' As on the left, no selection leaves x as Nothing, so the panel keeps its image and
            ' only the page number is shown.
            Case Else

                lblShowingRight.Text = intDoCrop & ""
        End Select

        If x IsNot Nothing Then
            pnlRight.BackgroundImage = x
        End If

    End Sub

    ''' <summary>
    ''' Copies cboLeft1's current index into page 1's Nr and re-renders that page; the fifteen
    ''' following LeftChange methods do the same for their fixed page. An index of -1 is stored as
    ''' it is and renders nothing.
    ''' </summary>
    Private Sub LeftChange1()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(0).Nr = cboLeft1.SelectedIndex
        SetLeftPic(0)
    End Sub

    Private Sub LeftChange2()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(1).Nr = cboLeft2.SelectedIndex
        SetLeftPic(1)
    End Sub

    Private Sub LeftChange3()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(2).Nr = cboLeft3.SelectedIndex
        SetLeftPic(2)
    End Sub

    Private Sub LeftChange4()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(3).Nr = cboLeft4.SelectedIndex
        SetLeftPic(3)
    End Sub

    Private Sub LeftChange5()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(4).Nr = cboLeft5.SelectedIndex
        SetLeftPic(4)
    End Sub

    Private Sub LeftChange6()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(5).Nr = cboLeft6.SelectedIndex
        SetLeftPic(5)
    End Sub

    Private Sub LeftChange7()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(6).Nr = cboLeft7.SelectedIndex
        SetLeftPic(6)
    End Sub

    Private Sub LeftChange8()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(7).Nr = cboLeft8.SelectedIndex
        SetLeftPic(7)
    End Sub

    Private Sub LeftChange9()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(8).Nr = cboLeft9.SelectedIndex
        SetLeftPic(8)
    End Sub

    Private Sub LeftChange10()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(9).Nr = cboLeft10.SelectedIndex
        SetLeftPic(9)
    End Sub

    Private Sub LeftChange11()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(10).Nr = cboLeft11.SelectedIndex
        SetLeftPic(10)
    End Sub

    Private Sub LeftChange12()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(11).Nr = cboLeft12.SelectedIndex
        SetLeftPic(11)
    End Sub

    Private Sub LeftChange13()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(12).Nr = cboLeft13.SelectedIndex
        SetLeftPic(12)
    End Sub

    Private Sub LeftChange14()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(13).Nr = cboLeft14.SelectedIndex
        SetLeftPic(13)
    End Sub

    Private Sub LeftChange15()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(14).Nr = cboLeft15.SelectedIndex
        SetLeftPic(14)
    End Sub

    Private Sub LeftChange16()
        If blnLoading Then
            Exit Sub
        End If
        m_Left(15).Nr = cboLeft16.SelectedIndex
        SetLeftPic(15)
    End Sub

    ''' <summary>
    ''' Right-column counterpart: it stores cboRight1's index in m_Right(0).Nr and renders right
    ''' page 1; the other RightChange methods follow the same pattern for their page.
    ''' </summary>
    Private Sub RightChange1()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(0).Nr = cboRight1.SelectedIndex
        SetRightPic(0)
    End Sub

    Private Sub RightChange2()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(1).Nr = cboRight2.SelectedIndex
        SetRightPic(1)
    End Sub

    Private Sub RightChange3()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(2).Nr = cboRight3.SelectedIndex
        SetRightPic(2)
    End Sub

    Private Sub RightChange4()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(3).Nr = cboRight4.SelectedIndex
        SetRightPic(3)
    End Sub

    Private Sub RightChange5()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(4).Nr = cboRight5.SelectedIndex
        SetRightPic(4)
    End Sub

    Private Sub RightChange6()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(5).Nr = cboRight6.SelectedIndex
        SetRightPic(5)
    End Sub

    Private Sub RightChange7()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(6).Nr = cboRight7.SelectedIndex
        SetRightPic(6)
    End Sub

    Private Sub RightChange8()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(7).Nr = cboRight8.SelectedIndex
        SetRightPic(7)
    End Sub

    Private Sub RightChange9()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(8).Nr = cboRight9.SelectedIndex
        SetRightPic(8)
    End Sub

    Private Sub RightChange10()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(9).Nr = cboRight10.SelectedIndex
        SetRightPic(9)
    End Sub

    Private Sub RightChange11()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(10).Nr = cboRight11.SelectedIndex
        SetRightPic(10)
    End Sub

    Private Sub RightChange12()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(11).Nr = cboRight12.SelectedIndex
        SetRightPic(11)
    End Sub

    Private Sub RightChange13()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(12).Nr = cboRight13.SelectedIndex
        SetRightPic(12)
    End Sub

    Private Sub RightChange14()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(13).Nr = cboRight14.SelectedIndex
        SetRightPic(13)
    End Sub

    Private Sub RightChange15()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(14).Nr = cboRight15.SelectedIndex
        SetRightPic(14)
    End Sub

    Private Sub RightChange16()
        If blnLoading Then
            Exit Sub
        End If
        m_Right(15).Nr = cboRight16.SelectedIndex
        SetRightPic(15)
    End Sub

    ''' <summary>
    ''' Returns one 1024×2048 half of a page's original 2048×2048 DDS texture. When the file is
    ''' missing or cannot be read, it returns the empty canvas instead.
    ''' </summary>
    Private Function GetOriginal(Nr As Integer, LeftRight As Boolean) As Bitmap
        ' A new Bitmap starts fully transparent, so a missing source yields a transparent page
        ' rather than Nothing.
        Dim b As New Bitmap(1024, 2048)
        Dim c As Bitmap = Nothing
        Dim x As String
        Dim gr As Graphics
        ' Turns the 0-based page index into the texture number; page index 3 reads
        ' "…KoreaObj\7985.dds".
        Nr = Nr + 7982
        x = fclsMain.threeddatadir & "KoreaObj\" & Nr & ".dds"
        If File.Exists(x) Then
            ' A DevIL load error is swallowed; c then stays Nothing and the blank canvas is
            ' returned.
            Try
                c = DevIL.DevIL.LoadBitmap(x)
            Catch ex As Exception

            End Try
            If c Is Nothing Then
                Return b
            End If

            ' The texture is scaled to 2048×2048 so that the two fixed 1024-wide source rectangles
            ' below each cover one half. If the resize throws, c keeps its loaded size.
            If c.Width <> 2048 Or c.Height <> 2048 Then
                Dim si As New Size
                si.Height = 2048
                si.Width = 2048
                Try
                    c = fclsMain.ResizeImage(c, si, False)
                Catch ex As Exception

                End Try
            End If

            gr = Graphics.FromImage(b)
            ' Left pages copy source columns 0 to 1023 and right pages copy columns 1024 to 2047,
            ' each drawn 1:1 onto the 1024×2048 canvas.
            If LeftRight Then
                Dim SrcRect As New Rectangle(0, 0, 1024, 2048)
                Dim DestRect As New Rectangle(0, 0, 1024, 2048)
                gr.DrawImage(c, DestRect, SrcRect, GraphicsUnit.Pixel)
            Else
                Dim SrcRect As New Rectangle(1024, 0, 1024, 2048)
                Dim DestRect As New Rectangle(0, 0, 1024, 2048)
                gr.DrawImage(c, DestRect, SrcRect, GraphicsUnit.Pixel)
            End If
            gr.Dispose()
        End If
        Return b
    End Function

    ''' <summary>
    ''' Loads the picture assigned to the page by an insert button. It returns Nothing when the page
    ''' has no existing file, and SetLeftPic and SetRightPic then keep the previous image.
    ''' </summary>
    Private Function GetSelectedPic(Nr As Integer, LeftRight As Boolean) As Bitmap
        Dim x As Bitmap = Nothing
        Dim f As String

        If LeftRight Then
            f = m_Left(Nr).File
        Else
            f = m_Right(Nr).File
        End If
        ' File.Exists returns False for Nothing or an empty path, which covers pages that never
        ' received a file.
        If File.Exists(f) Then
            Select Case LCase(Path.GetExtension(f))

                Case ".dds"
                    x = DevIL.DevIL.LoadBitmap(f)
                Case Else
                    ' Loading through a memory copy leaves the picture file unlocked, so it can be
                    ' replaced while its page is shown.
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(f)))
            End Select

        End If
        Return x
    End Function

    ''' <summary>
    ''' Draws a white 1024×2048 page with the centred gray text "Intentionally / Left / Blank" and
    ''' "Page n" underneath.
    ''' </summary>
    Private Function GetBlank(Nr As Integer) As Bitmap
        Dim Schrift As New Font("Arial", 32, FontStyle.Bold)
        Dim M_Brush As New SolidBrush(Color.Gray)
        Dim h, x As Integer
        Dim b As New Bitmap(1024, 2048)
        Dim gr As Graphics = Graphics.FromImage(b)


        gr.Clear(Color.White)


        ' Each line has a fixed x offset chosen for its width on the 1024-pixel page, so changing
        ' the font or the text moves the lines off centre.
        x = 390
        ' The text block starts three font heights above the middle. With a font height of 50 the
        ' lines fall at 874, 934 and 994, and "Page n" falls at 1104, because the last step adds a
        ' blank line's gap.
        h = b.Height / 2 - 3 * Schrift.Height
        gr.DrawString("Intentionally", Schrift, M_Brush, x, h)
        x = 460
        h = h + Schrift.Height + 10
        gr.DrawString("Left", Schrift, M_Brush, x, h)
        x = 450
        h = h + Schrift.Height + 10
        gr.DrawString("Blank", Schrift, M_Brush, x, h)
        x = 450
        h = h + 2 * Schrift.Height + 10
        gr.DrawString("Page " & Nr, Schrift, M_Brush, x, h)

        Return b
    End Function

    ''' <summary>
    ''' Returns the intel briefing image; when it is wider than 800 pixels, only its left column is
    ''' kept, stretched back to half width.
    ''' </summary>
    Private Function GetIntel() As Bitmap
        Dim x As Bitmap = Nothing


        x = fclsMain.cntDataCard.CreateJpgBriefing

        ' Width above 800 is the test for a two-column image; narrower images are returned
        ' unchanged.
        If x.Width > 800 Then

            ' h receives half the width and w the full height. A width of 1700 gives h = 850, so
            ' source columns 0 to 839 are stretched across 850 pixels.
            Dim h As Integer = x.Width / 2
            Dim w As Integer = x.Height
            Dim y1 As New Bitmap(h, w)
            Dim gr As Graphics = Graphics.FromImage(y1)
            Dim SrcRect As New Rectangle(0, 0, h - 10, w)
            Dim DestRect As New Rectangle(0, 0, h, w)
            gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
            gr.Dispose()
            ' The full-width source is disposed once copied; the caller owns only the returned
            ' half.
            x.Dispose()
            Return y1
        Else
            Return x
        End If


    End Function

    ''' <summary>
    ''' Returns the right column of the weather list, the list itself when it is at most 800 pixels
    ''' wide, or a "WX not found" page when none was produced.
    ''' </summary>
    Private Function GetWeather(Nr As Integer) As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDataCard.CreateWeatherList
        ' A missing weather list becomes a placeholder page that carries the page number, so the
        ' page is never left empty.
        If x IsNot Nothing Then
            If x.Width > 800 Then


                ' The division yields a Double that is rounded on assignment, with halves rounded
                ' to even: a width of 1701 gives 850, and 1703 gives 852.
                Dim h As Integer = x.Width / 2
                Dim w As Integer = x.Height
                Dim y1 As New Bitmap(h, w)
                Dim gr As Graphics = Graphics.FromImage(y1)
                ' The right column starts 15 px past the middle and is 17 px narrower than half,
                ' then stretched to half width. Example: width 1700 gives source x 865, width 833.
                Dim SrcRect As New Rectangle(h + 15, 0, h - 17, w)
                Dim DestRect As New Rectangle(0, 0, h, w)
                gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
                gr.Dispose()
                x.Dispose()
                Return y1
            Else
                Return x
            End If
        Else
            x = WxNotFound(Nr)
            Return x
        End If
    End Function

    ''' <summary>
    ''' Splits the data card image and returns its left column. This runs without a width check, so
    ''' every data card is treated as two columns.
    ''' </summary>
    Private Function GetDataCardLeft() As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDataCard.CreateJpgData

        ' For a card 1600 pixels wide, h = 800, and source columns 0 to 789 are stretched across
        ' 800.
        Dim h As Integer = x.Width / 2
        Dim w As Integer = x.Height
        Dim y As New Bitmap(h, w)
        Dim gr As Graphics = Graphics.FromImage(y)
        Dim SrcRect As New Rectangle(0, 0, h - 10, w)
        Dim DestRect As New Rectangle(0, 0, h, w)
        gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
        gr.Dispose()
        ' Only the cropped copy survives; the full card made by CreateJpgData is disposed here.
        x.Dispose()
        Return y

    End Function

    ''' <summary>
    ''' Builds the data card again and returns its right column, using the offsets described in the
    ''' comment below.
    ''' </summary>
    Private Function GetDataCardRight() As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDataCard.CreateJpgData()

        Dim h As Integer = x.Width / 2
        Dim w As Integer = x.Height
        Dim y As New Bitmap(h, w)
        Dim gr As Graphics = Graphics.FromImage(y)
        ' Right column from 15 px past the middle, 17 px narrower than half, stretched to half
        ' width.
        Dim SrcRect As New Rectangle(h + 15, 0, h - 17, w)
        Dim DestRect As New Rectangle(0, 0, h, w)
        gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
        gr.Dispose()
        ' Disposes the freshly built full card; each call to this builder renders its own card.
        x.Dispose()
        Return y
    End Function

    ''' <summary>
    ''' Returns the left column of the coordination card, trimmed by 30 pixels instead of the 10
    ''' used for the data card.
    ''' </summary>
    Private Function GetCommCardLeft() As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDataCard.CreateJpgComm

        Dim h As Integer = x.Width / 2
        Dim w As Integer = x.Height
        Dim y As New Bitmap(h, w)
        Dim gr As Graphics = Graphics.FromImage(y)
        ' For a card 1600 pixels wide, h = 800, and source columns 0 to 769 are stretched across
        ' 800.
        Dim SrcRect As New Rectangle(0, 0, h - 30, w)
        Dim DestRect As New Rectangle(0, 0, h, w)
        gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
        gr.Dispose()
        x.Dispose()
        Return y

    End Function

    ''' <summary>
    ''' Returns the right column of the coordination card, with the same offsets as the data card's
    ''' right column.
    ''' </summary>
    Private Function GetCommCardRight() As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDataCard.CreateJpgComm

        Dim h As Integer = x.Width / 2
        Dim w As Integer = x.Height
        Dim y As New Bitmap(h, w)
        Dim gr As Graphics = Graphics.FromImage(y)
        ' For a card 1600 pixels wide, the source starts at column 815 and is 783 wide, stretched
        ' across 800.
        Dim SrcRect As New Rectangle(h + 15, 0, h - 17, w)
        Dim DestRect As New Rectangle(0, 0, h, w)
        gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
        gr.Dispose()
        x.Dispose()
        Return y
    End Function

    ''' <summary>
    ''' Returns the map bitmap from fclsMain.CreateSaveMapA5 unchanged; a Nothing result leaves the
    ''' panel's previous image.
    ''' </summary>
    Private Function GetMap() As Bitmap
        Return fclsMain.CreateSaveMapA5()
    End Function

    ''' <summary>
    ''' Crops the target list created with argument 1. The source starts 44 pixels in and spans half
    ''' the width, drawn 1:1.
    ''' </summary>
    Private Function GetTargetListLeft() As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDTC.CreateTgtList(1)
        Dim h As Integer = x.Width / 2
        Dim w As Integer = x.Height
        Dim y As New Bitmap(h, w)
        Dim gr As Graphics = Graphics.FromImage(y)
        ' Source and destination share the same size, so nothing is scaled. A list 1000 pixels
        ' wide shows its columns 44 to 543.
        Dim SrcRect As New Rectangle(44, 0, h, w)
        Dim DestRect As New Rectangle(0, 0, h, w)
        gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
        gr.Dispose()
        x.Dispose()
        Return y

    End Function

    ''' <summary>
    ''' Same crop as GetTargetListLeft, applied to the list created with argument 2.
    ''' </summary>
    Private Function GetTargetListRight() As Bitmap
        Dim x As Bitmap = Nothing

        x = fclsMain.cntDTC.CreateTgtList(2)
        Dim h As Integer = x.Width / 2
        Dim w As Integer = x.Height
        Dim y As New Bitmap(h, w)
        Dim gr As Graphics = Graphics.FromImage(y)
        Dim SrcRect As New Rectangle(44, 0, h, w)
        Dim DestRect As New Rectangle(0, 0, h, w)
        gr.DrawImage(x, DestRect, SrcRect, GraphicsUnit.Pixel)
        gr.Dispose()
        x.Dispose()
        Return y
    End Function

    ''' <summary>
    ''' Produces the parking chart for the departure (Apt 0), arrival (1) or alternate (2) airport.
    ''' It loads an existing chart file when one is found, otherwise it generates and saves a chart,
    ''' and it returns a "Chart not found" page when the airport name is unknown. Any other Apt
    ''' value returns Nothing.
    ''' </summary>
    Private Function GetParkChart(Apt As Integer, Rwy As Integer, Nr As Integer, Left As Boolean) As Bitmap
        Dim AirportNr, AirportIndex, ChartRwy As Integer
        Dim strLoc As String
        Dim x As Bitmap = Nothing

        ' Each airport branch repeats the same steps and differs only in the data-card label that
        ' supplies the name and the runway combo used for generation.
        If Apt = 0 Then
            ' The airport is found by the name shown on the data card; -1 means that name is not
            ' in the database.
            AirportNr = fclsMain.GetAirportID(fclsMain.cntDataCard.lblDepName.Text, fclsMain.ThrDatabaseName)
            If AirportNr <> -1 Then
                ' cntDTC.Database runs before the row lookup and before the ParkingLoc calls
                ' below, which then work with this airport.
                fclsMain.cntDTC.Database(AirportNr)
                AirportIndex = fclsMain.GetAirportRow(AirportNr)

                ' Rwy picks one of four shared slots. The chart name is written into
                ' fclsMain.strParkingChartN before cntDTC.ParkingLocN runs, and the path is read
                ' from strParkingLocN after it.
                If Rwy = 0 Then
                    fclsMain.strParkingChart1 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc1()
                    strLoc = fclsMain.strParkingLoc1
                ElseIf Rwy = 1 Then
                    fclsMain.strParkingChart2 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc2()
                    strLoc = fclsMain.strParkingLoc2
                ElseIf Rwy = 2 Then
                    fclsMain.strParkingChart3 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc3()
                    strLoc = fclsMain.strParkingLoc3
                ElseIf Rwy = 3 Then
                    fclsMain.strParkingChart4 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc4()
                    strLoc = fclsMain.strParkingLoc4
                End If

                ' An existing chart file is used as it is, read through a memory copy so that the
                ' file stays unlocked.
                If File.Exists(strLoc) Then
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLoc)))
                Else
                    ' When the slot's name is empty, the default "<airport name>_APC_RWY<runway
                    ' nr>" is used; an airport named ABC with runway 27 gives "ABC_APC_RWY27".
                    If ChartRwy >= 0 Then
                        If Rwy = 0 Then
                            If fclsMain.strParkingChart1 = "" Then
                                fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                        CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 1 Then

                            If fclsMain.strParkingChart2 = "" Then
                                fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                        CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 2 Then

                            If fclsMain.strParkingChart3 = "" Then
                                fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                        CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 3 Then

                            If fclsMain.strParkingChart4 = "" Then
                                fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                        CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        End If

                        ' Generation uses the runway currently selected in the data card's
                        ' departure runway combo, which also chooses the file-name slot inside
                        ' CreateParkingChart.
                        x = CreateParkingChart(AirportIndex, fclsMain.cntDataCard.cboDepRWY.SelectedIndex)
                    Else
                        x = ChartNotFound(Nr)
                    End If
                End If
            Else
                ' An unknown departure airport gives a placeholder page that names the page
                ' number.
                x = ChartNotFound(Nr)
            End If

        ElseIf Apt = 1 Then

            ' Arrival airport: the same lookup and slot steps, with lblArrName supplying the name.
            AirportNr = fclsMain.GetAirportID(fclsMain.cntDataCard.lblArrName.Text, fclsMain.ThrDatabaseName)
            If AirportNr <> -1 Then
                fclsMain.cntDTC.Database(AirportNr)
                AirportIndex = fclsMain.GetAirportRow(AirportNr)

                If Rwy = 0 Then
                    fclsMain.strParkingChart1 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc1()
                    strLoc = fclsMain.strParkingLoc1
                ElseIf Rwy = 1 Then
                    fclsMain.strParkingChart2 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc2()
                    strLoc = fclsMain.strParkingLoc2
                ElseIf Rwy = 2 Then
                    fclsMain.strParkingChart3 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc3()
                    strLoc = fclsMain.strParkingLoc3
                ElseIf Rwy = 3 Then
                    fclsMain.strParkingChart4 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc4()
                    strLoc = fclsMain.strParkingLoc4
                End If

                If File.Exists(strLoc) Then
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLoc)))
                Else
                    If ChartRwy >= 0 Then
                        If Rwy = 0 Then
                            If fclsMain.strParkingChart1 = "" Then
                                fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 1 Then

                            If fclsMain.strParkingChart2 = "" Then
                                fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 2 Then

                            If fclsMain.strParkingChart3 = "" Then
                                fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 3 Then

                            If fclsMain.strParkingChart4 = "" Then
                                fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        End If

                        ' Arrival charts are generated for the runway selected in cboArrRWY.
                        x = CreateParkingChart(AirportIndex, fclsMain.cntDataCard.cboArrRWY.SelectedIndex)
                    Else
                        x = ChartNotFound(Nr)
                    End If
                End If
            Else
                x = ChartNotFound(Nr)
            End If


        ElseIf Apt = 2 Then
            ' Alternate airport: the same steps, driven by lblAltnName.
            AirportNr = fclsMain.GetAirportID(fclsMain.cntDataCard.lblAltnName.Text, fclsMain.ThrDatabaseName)
            If AirportNr <> -1 Then
                fclsMain.cntDTC.Database(AirportNr)
                AirportIndex = fclsMain.GetAirportRow(AirportNr)

                If Rwy = 0 Then
                    fclsMain.strParkingChart1 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc1()
                    strLoc = fclsMain.strParkingLoc1
                ElseIf Rwy = 1 Then
                    fclsMain.strParkingChart2 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc2()
                    strLoc = fclsMain.strParkingLoc2
                ElseIf Rwy = 2 Then
                    fclsMain.strParkingChart3 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc3()
                    strLoc = fclsMain.strParkingLoc3
                ElseIf Rwy = 3 Then
                    fclsMain.strParkingChart4 = L.FixName(fclsMain.AirportTable(AirportIndex).runway(Rwy).ParkingChart)
                    fclsMain.cntDTC.ParkingLoc4()
                    strLoc = fclsMain.strParkingLoc4
                End If

                If File.Exists(strLoc) Then
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLoc)))
                Else

                    If ChartRwy >= 0 Then
                        If Rwy = 0 Then
                            If fclsMain.strParkingChart1 = "" Then
                                fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 1 Then

                            If fclsMain.strParkingChart2 = "" Then
                                fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 2 Then

                            If fclsMain.strParkingChart3 = "" Then
                                fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        ElseIf Rwy = 3 Then

                            If fclsMain.strParkingChart4 = "" Then
                                fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(AirportIndex).name) & "_APC_RWY" &
                                                                                            CStr(fclsMain.AirportTable(AirportIndex).runway(Rwy).nr)
                            End If
                        End If

                        ' Alternate charts are generated for the runway selected in cboAltnRWY.
                        x = CreateParkingChart(AirportIndex, fclsMain.cntDataCard.cboAltnRWY.SelectedIndex)

                    Else
                        x = ChartNotFound(Nr)
                    End If
                End If
            Else
                x = ChartNotFound(Nr)
            End If
        End If
        ' Pages are portrait; a landscape chart gets a quarter turn, counterclockwise on a left
        ' page and clockwise on a right page. A chart that could not be built stays Nothing, which
        ' SetLeftPic and SetRightPic pass over.
        If Left Then
            If x IsNot Nothing AndAlso x.Width > x.Height Then x.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Else
            If x IsNot Nothing AndAlso x.Width > x.Height Then x.RotateFlip(RotateFlipType.Rotate90FlipNone)
        End If
        Return x
    End Function

    ''' <summary>
    ''' Produces the ground layout chart for the departure, arrival or alternate airport. It loads
    ''' the file that cntDTC.LayoutLoc reports, or generates and saves one through
    ''' CreateGroundChart. An unknown airport gets a "Chart not found" page, and any other Apt value
    ''' returns Nothing.
    ''' </summary>
    Private Function GetGroundChart(Apt As Integer, Nr As Integer, Left As Boolean) As Bitmap
        Dim AirportNr, AirportIndex As Integer
        Dim chartX, chartY, strLoc As String
        Dim x As Bitmap = Nothing
        If Apt = 0 Then
            AirportNr = fclsMain.GetAirportID(fclsMain.cntDataCard.lblDepName.Text, fclsMain.ThrDatabaseName)
            If AirportNr <> -1 Then
                fclsMain.cntDTC.Database(AirportNr)
                AirportIndex = fclsMain.GetAirportRow(AirportNr)
                chartX = L.FixName(fclsMain.AirportTable(AirportIndex).layout)
                ' LayoutLoc runs after the Database call for this airport, and
                ' fclsMain.strLayoutLoc is read only after it returns.
                fclsMain.cntDTC.LayoutLoc()
                strLoc = fclsMain.strLayoutLoc
                If File.Exists(strLoc) Then
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLoc)))
                Else
                    ' A default layout name "<airport name>_ACG" is set only while the shared name
                    ' is empty; CreateGroundChart saves its PNG under this name.
                    If fclsMain.strAPTLayout = "" Then
                        fclsMain.strAPTLayout = CStr(fclsMain.AirportTable(AirportIndex).name) & "_ACG"
                    End If
                    x = CreateGroundChart(AirportIndex)
                    ' LayoutLoc runs a second time only after the new chart file has been written.
                    fclsMain.cntDTC.LayoutLoc()
                End If
            Else
                x = ChartNotFound(Nr)
            End If
        ElseIf Apt = 1 Then
            ' Arrival airport, chosen through lblArrName; the steps match the departure branch.
            AirportNr = fclsMain.GetAirportID(fclsMain.cntDataCard.lblArrName.Text, fclsMain.ThrDatabaseName)
            If AirportNr <> -1 Then
                fclsMain.cntDTC.Database(AirportNr)
                AirportIndex = fclsMain.GetAirportRow(AirportNr)
                chartY = L.FixName(fclsMain.AirportTable(AirportIndex).layout)
                fclsMain.cntDTC.LayoutLoc()
                strLoc = fclsMain.strLayoutLoc
                If File.Exists(strLoc) Then
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLoc)))
                Else
                    If fclsMain.strAPTLayout = "" Then
                        fclsMain.strAPTLayout = CStr(fclsMain.AirportTable(AirportIndex).name) & "_ACG"
                    End If
                    x = CreateGroundChart(AirportIndex)
                    Call fclsMain.cntDTC.LayoutLoc()
                End If
            Else
                x = ChartNotFound(Nr)
            End If
        ElseIf Apt = 2 Then
            ' Alternate airport, chosen through lblAltnName; the steps match the departure branch.
            AirportNr = fclsMain.GetAirportID(fclsMain.cntDataCard.lblAltnName.Text, fclsMain.ThrDatabaseName)
            If AirportNr <> -1 Then
                fclsMain.cntDTC.Database(AirportNr)
                AirportIndex = fclsMain.GetAirportRow(AirportNr)
                chartY = L.FixName(fclsMain.AirportTable(AirportIndex).layout)
                Call fclsMain.cntDTC.LayoutLoc()
                strLoc = fclsMain.strLayoutLoc
                If File.Exists(strLoc) Then
                    x = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLoc)))
                Else
                    If fclsMain.strAPTLayout = "" Then
                        fclsMain.strAPTLayout = CStr(fclsMain.AirportTable(AirportIndex).name) & "_ACG"
                    End If
                    x = CreateGroundChart(AirportIndex)
                    Call fclsMain.cntDTC.LayoutLoc()
                End If
            Else
                x = ChartNotFound(Nr)
            End If
        End If
        ' Landscape charts are turned to portrait: counterclockwise for a left page and clockwise
        ' for a right page. Nothing passes through unchanged.
        If Left Then
            If x IsNot Nothing AndAlso x.Width > x.Height Then x.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Else
            If x IsNot Nothing AndAlso x.Width > x.Height Then x.RotateFlip(RotateFlipType.Rotate90FlipNone)
        End If
        Return x
    End Function

    ''' <summary>
    ''' Returns the airport schedule image, or a blank page carrying the page number when no
    ''' schedule was produced.
    ''' </summary>
    Private Function GetAirportSchedule(Nr As Integer) As Bitmap
        Dim x As Bitmap

        x = fclsMain.cntDataCard.CreateAptSchedule()
        If x Is Nothing Then
            x = GetBlank(Nr)
        End If
        Return x
    End Function

    ''' <summary>
    ''' Placeholder page with the same layout as GetBlank plus a "Chart not found" line. With a font
    ''' height of 50 the five lines fall at 874, 934, 994, 1104 and 1214.
    ''' </summary>
    Private Function ChartNotFound(Nr As Integer) As Bitmap
        Dim Schrift As New Font("Arial", 32, FontStyle.Bold)
        Dim M_Brush As New SolidBrush(Color.Gray)
        Dim h, x As Integer
        Dim b As New Bitmap(1024, 2048)
        Dim gr As Graphics = Graphics.FromImage(b)

        gr.Clear(Color.White)

        x = 390
        h = b.Height / 2 - 3 * Schrift.Height
        gr.DrawString("Intentionally", Schrift, M_Brush, x, h)
        x = 460
        h = h + Schrift.Height + 10
        gr.DrawString("Left", Schrift, M_Brush, x, h)
        x = 450
        h = h + Schrift.Height + 10
        gr.DrawString("Blank", Schrift, M_Brush, x, h)
        ' x = 360 starts this longer line further left than "Blank" to keep it roughly centred on
        ' the 1024-pixel page.
        x = 360
        h = h + 2 * Schrift.Height + 10
        gr.DrawString("Chart not found", Schrift, M_Brush, x, h)
        x = 450
        h = h + 2 * Schrift.Height + 10
        gr.DrawString("Page " & Nr, Schrift, M_Brush, x, h)

        Return b
    End Function

    ''' <summary>
    ''' Placeholder page with the same layout as ChartNotFound, but its fourth line reads "WX not
    ''' found"; GetWeather uses it when no weather list exists.
    ''' </summary>
    Private Function WxNotFound(Nr As Integer) As Bitmap
        Dim Schrift As New Font("Arial", 32, FontStyle.Bold)
        Dim M_Brush As New SolidBrush(Color.Gray)
        Dim h, x As Integer
        Dim b As New Bitmap(1024, 2048)
        Dim gr As Graphics = Graphics.FromImage(b)

        gr.Clear(Color.White)


        x = 390
        h = b.Height / 2 - 3 * Schrift.Height
        gr.DrawString("Intentionally", Schrift, M_Brush, x, h)
        x = 460
        h = h + Schrift.Height + 10
        gr.DrawString("Left", Schrift, M_Brush, x, h)
        x = 450
        h = h + Schrift.Height + 10
        gr.DrawString("Blank", Schrift, M_Brush, x, h)
        x = 360
        h = h + 2 * Schrift.Height + 10
        gr.DrawString("WX not found", Schrift, M_Brush, x, h)
        x = 450
        h = h + 2 * Schrift.Height + 10
        gr.DrawString("Page " & Nr, Schrift, M_Brush, x, h)
        Return b
    End Function

    ''' <summary>
    ''' Generates an airport ground chart through a new fclsParking form, saves it as a PNG under
    ''' the shared layout name, and returns the bitmap. It returns Nothing if any generation step
    ''' throws.
    ''' </summary>
    Private Function CreateGroundChart(AptRow As Integer) As Bitmap
        Dim fPark As New fclsParking
        Dim fName As String
        Dim ObjNr As Integer
        Dim bmp As Bitmap = Nothing
        Dim DirName As String

        ' The airport's campId is turned into the objective index that both fPark and the
        ' ObjectiveTable lookup for the objective name use.
        ObjNr = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)
        fPark.ObjNr = ObjNr
        fPark.GroundChart = True
        ' The campaign origin, map size and the class, object, feature, point and objective tables
        ' are handed over by assignment from fclsMain before any fPark processing runs.
        fPark.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        fPark.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        fPark.CampW = fclsMain.CampW
        fPark.CampH = fclsMain.CampH
        fPark.classTableEntries = fclsMain.classTableEntries
        fPark.ObjectDataEntries = fclsMain.ObjectDataEntries
        fPark.FeatureDataEntries = fclsMain.FeatureDataEntries
        fPark.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        fPark.PtDataEntriesExtendeds = fclsMain.PtDataEntriesExtended
        fPark.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        fPark.ObjectiveTable = fclsMain.ObjectiveTable
        fPark.StatlionsIls = fclsMain.arrStatIls
        fPark.ObjName = fclsMain.GetObjName(fclsMain.ObjectiveTable(ObjNr).id)
        ' The target path is ProgramPath, then strChartDir, then strAPTLayout with ".png"; it
        ' matches the name GetGroundChart sets when none is present.
        fName = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strAPTLayout & ".png"
        fPark.fName = fName
        ' Ground charts are generated for runway 0 with the scaling control set to 10, after
        ' SetChartType has applied the GroundChart setting.
        fPark.SelRwy = 0
        fPark.SetChartType()
        fPark.numScalling.Value = 10
        ' SetData, CreateParkingList, SetRunway and CreateParkingChart run in this order inside
        ' the Try, so an exception in any of them leaves bmp as Nothing and nothing is saved.
        Try
            fPark.SetData()
            fPark.CreateParkingList()
            fPark.SetRunway()

            bmp = fPark.CreateParkingChart()
        Catch ex As Exception

        End Try

        ' The chart folder is created on first use, so Save does not fail on a missing directory.
        If bmp IsNot Nothing Then
            DirName = System.IO.Path.GetDirectoryName(fName)
            If System.IO.Directory.Exists(DirName) = False Then
                System.IO.Directory.CreateDirectory(DirName)
            End If

            ' Backslashes are swapped for the platform separator before saving; on Windows the
            ' path is unchanged. The returned bitmap is the same object that was written.
            bmp.Save(fName.Replace("\"c, IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)
        End If
        Return bmp
    End Function

    ''' <summary>
    ''' Generates a parking chart for runway SelRwy through a new fclsParking form. It saves the
    ''' chart as a PNG named after the strParkingChartN slot of that runway and returns the bitmap,
    ''' or Nothing when chart creation throws.
    ''' </summary>
    Private Function CreateParkingChart(AptRow As Integer, SelRwy As Integer) As Bitmap
        Dim fPark As New fclsParking
        Dim fName As String
        Dim ObjNr As Integer
        Dim bmp As Bitmap = Nothing
        Dim AfbName As String
        Dim campOwner As String
        Dim DirName As String

        ' Looks up the airport's objective index and its name and owner data from the objective
        ' table before configuring fPark.
        ObjNr = fclsMain.GetObjNrFromCampId(fclsMain.AirportTable(AptRow).campId)
        AfbName = fclsMain.GetObjTName(fclsMain.ObjectiveTable(ObjNr).id)
        AfbName = fclsMain.RemoveBase(AfbName)
        campOwner = fclsMain.GetOwner(fclsMain.ObjectiveTable(ObjNr).owner)
        ' The same campaign tables as in CreateGroundChart are copied, here with GroundChart set
        ' to False.
        fPark.ObjNr = ObjNr
        fPark.GroundChart = False
        fPark.FALCON_ORIGIN_LAT = fclsMain.FALCON_ORIGIN_LAT
        fPark.FALCON_ORIGIN_LONG = fclsMain.FALCON_ORIGIN_LONG
        fPark.CampW = fclsMain.CampW
        fPark.CampH = fclsMain.CampH
        fPark.classTableEntries = fclsMain.classTableEntries
        fPark.ObjectDataEntries = fclsMain.ObjectDataEntries
        fPark.FeatureDataEntries = fclsMain.FeatureDataEntries
        fPark.FeatureEntryDataTable = fclsMain.FeatureEntryDataTable
        fPark.PtDataEntriesExtendeds = fclsMain.PtDataEntriesExtended
        fPark.PtHeaderDataEntries = fclsMain.PtHeaderDataEntries
        fPark.ObjectiveTable = fclsMain.ObjectiveTable
        fPark.StatlionsIls = fclsMain.arrStatIls
        fPark.ObjName = fclsMain.GetObjName(fclsMain.ObjectiveTable(ObjNr).id)
        ' fName stays empty for a SelRwy outside 0 to 3; otherwise the matching slot supplies the
        ' name.
        fName = ""
        ' Each slot receives the default "<airport name>_APC_RWY<runway nr>" when empty. For
        ' example, SelRwy 1 at airport ABC with runway 09 saves to "…ABC_APC_RWY09.png" under
        ' ProgramPath and strChartDir.
        If SelRwy = 0 Then
            If fclsMain.strParkingChart1 = "" Then
                fclsMain.strParkingChart1 = CStr(fclsMain.AirportTable(AptRow).name) & "_APC_RWY" &
                            CStr(fclsMain.AirportTable(AptRow).runway(SelRwy).nr)
            End If
            fName = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart1 & ".png"

        ElseIf SelRwy = 1 Then
            If fclsMain.strParkingChart2 = "" Then
                fclsMain.strParkingChart2 = CStr(fclsMain.AirportTable(AptRow).name) & "_APC_RWY" &
                            CStr(fclsMain.AirportTable(AptRow).runway(SelRwy).nr)
            End If
            fName = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart2 & ".png"
        ElseIf SelRwy = 2 Then
            If fclsMain.strParkingChart3 = "" Then
                fclsMain.strParkingChart3 = CStr(fclsMain.AirportTable(AptRow).name) & "_APC_RWY" &
                            CStr(fclsMain.AirportTable(AptRow).runway(SelRwy).nr)
            End If
            fName = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart3 & ".png"
        ElseIf SelRwy = 3 Then
            If fclsMain.strParkingChart4 = "" Then
                fclsMain.strParkingChart4 = CStr(fclsMain.AirportTable(AptRow).name) & "_APC_RWY" &
                            CStr(fclsMain.AirportTable(AptRow).runway(SelRwy).nr)
            End If
            fName = fclsMain.ProgramPath & fclsMain.strChartDir & fclsMain.strParkingChart4 & ".png"
        End If
        fPark.fName = fName

        ' The runway index goes to fPark as well, and colour-coded spots are switched off for
        ' kneeboard pages.
        fPark.SelRwy = SelRwy
        fPark.chbColorSpots.Checked = False

        ' These three steps sit outside the Try, so their exceptions reach GetParkChart and its
        ' caller. Only a failure of CreateParkingChart is turned into Nothing.
        fPark.SetData()
        fPark.CreateParkingList()
        fPark.SetRunway()
        Try
            bmp = fPark.CreateParkingChart()

        Catch ex As Exception
            bmp = Nothing
        End Try


        ' As in CreateGroundChart, the folder is created when missing and the bitmap is saved with
        ' platform separators before it is returned.
        If bmp IsNot Nothing Then
            DirName = System.IO.Path.GetDirectoryName(fName)
            If System.IO.Directory.Exists(DirName) = False Then
                System.IO.Directory.CreateDirectory(DirName)
            End If

            bmp.Save(fName.Replace("\"c, IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)
        End If
        Return bmp

    End Function


End Class
