Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports BMSUtils
Imports BMSUtils.F4Structs

Partial Public Class fclsLoadout
    Inherits System.Windows.Forms.Form

    Private L As New CampLib
#Region " Declaration "

    'is this form closed?
    ''' <summary>
    ''' see if this form is closed by the click event of btnok
    ''' </summary>
    ''' <returns>if btnok clicked is true else false</returns>
    Public Property DoClose() As Boolean
        Get
            Return m_Close
        End Get
        Set(ByVal value As Boolean)
            m_Close = value
        End Set
    End Property

    Public Property Version() As Boolean
        Get
            Return m_Version
        End Get
        Set(ByVal value As Boolean)
            m_Version = value
        End Set
    End Property

    ''' <summary>
    ''' set or get the loadout information to or from this form
    ''' </summary>
    ''' <value>An array of structure LoadoutStruct</value>
    ''' <returns>An array of structure LoadoutStruct</returns>
    Public Property Loadout() As LoadoutStruct()
        Get
            Return m_Loadout
        End Get
        Set(ByVal value() As LoadoutStruct)
            m_Loadout = value
        End Set
    End Property

    ''' <summary>
    ''' The entity class table aka Objects.lst entries
    ''' </summary>
    ''' <value>Array of the structure type Falcon4EntityClassType</value>
    ''' <returns>Array of the structure type Falcon4EntityClassType</returns>
    Public Property classTableEntries() As Falcon4EntityClassType()
        Get
            Return m_classTableEntries
        End Get
        Set(ByVal value() As Falcon4EntityClassType)
            m_classTableEntries = value
        End Set
    End Property

    ''' <summary>
    ''' Data details per weapon from entitytype.dat
    ''' </summary>
    ''' <value>Array of the structure type WeaponClassDataType</value>
    ''' <returns>Array of the structure type WeaponClassDataType</returns>
    Public Property WeaponDataEntries() As WeaponClassDataType()
        Get
            Return m_WeaponDataEntries
        End Get
        Set(ByVal value() As WeaponClassDataType)
            m_WeaponDataEntries = value
        End Set
    End Property

    ''' <summary>
    ''' returns the table with the weapon table entries.
    ''' </summary>
    Public Property WeaponListDataTable() As WeaponListDataType()
        Get
            Return m_WeaponListDataTable
        End Get
        Set(ByVal value() As WeaponListDataType)
            m_WeaponListDataTable = value
        End Set
    End Property

    ''' <summary>
    ''' Data details per weapon from sms.dat
    ''' </summary>
    ''' <value>Array of the structure type SimWeaponDataType</value>
    Public Property SimWeaponDataEntries() As SimWeaponDataType()
        Get
            Return m_SimWeaponDataEntries
        End Get
        Set(ByVal value() As SimWeaponDataType)
            m_SimWeaponDataEntries = value
        End Set
    End Property

    ''' <summary>
    ''' Data details per vehicle from entitytype.dat
    ''' </summary>
    ''' <value>Array of the structure type VehicleClassDataType</value>
    ''' <returns>Array of the structure type VehicleClassDataType</returns>
    Public Property VehicleDataEntries() As VehicleClassDataType()
        Get
            Return m_VehicleDataEntries
        End Get
        Set(ByVal value() As VehicleClassDataType)
            m_VehicleDataEntries = value
        End Set
    End Property

    ''' <summary>
    ''' get/set displayed aircraft
    ''' </summary>
    ''' <value>0 to 15 (integer)</value>
    Public Property AcNr() As Integer
        Get
            Return m_AcNr
        End Get
        Set(ByVal value As Integer)
            m_AcNr = value
        End Set
    End Property

    ''' <summary>
    ''' get/ set the number or aircraft in formation
    ''' </summary>
    ''' <value>1 to 16 (integer)</value>
    Public Property NrOfAc() As Integer
        Get
            Return m_NrOfAc
        End Get
        Set(ByVal value As Integer)
            m_NrOfAc = value
        End Set
    End Property

    ''' <summary>
    ''' Set or get the selected seat of a formation.<br/>
    ''' If m_PilotSeat is 0 the lead  is selected,<br/>
    ''' if it is 1 the wingman is selected,<br/>
    ''' if it is is 2 the element lead  is selected,<br/>
    ''' if it is is 3 the element wingman is selected.
    ''' </summary>
    ''' <value>Integer from 0 to 3</value>
    ''' <returns>0 to 3 as integer</returns>
    Public Property PilotSeat() As Integer
        Get
            Return m_PilotSeat
        End Get
        Set(ByVal value As Integer)
            m_PilotSeat = value
        End Set
    End Property

    ''' <summary>
    ''' 16 entries, one per station 0 to 15; a new array set from outside replaces this one.
    ''' </summary>
    Private m_AcRackGroup(15) As String ' Array for mirrorring the racks on left and right side of the aircraft
    ''' <summary>
    ''' The racks on every station.
    ''' </summary>
    ''' <value>An array of String</value>
    ''' <returns>An array of String</returns>
    Public Property AcRackGroup() As String()
        Get
            Return m_AcRackGroup
        End Get
        Set(ByVal value() As String)
            m_AcRackGroup = value
        End Set
    End Property

    ''' <summary>
    ''' All racks on every station.
    ''' </summary>
    ''' <value>The structure type BMSRacks</value>
    ''' <returns>The structure type BMSRacks</returns>
    Public Property BmsRackDataTable() As BMSRacks
        Get
            Return m_BmsRackDataTable
        End Get
        Set(ByVal value As BMSRacks)
            m_BmsRackDataTable = value
        End Set
    End Property

    ''' <summary>
    ''' How much of the fuel is used in mission
    ''' </summary>
    ''' <value>Percent value</value>
    ''' <returns>Percent value</returns>
    Public Property FuelUsed() As Integer
        Get
            Return m_FuelUsed
        End Get
        Set(ByVal value As Integer)
            m_FuelUsed = value
        End Set
    End Property

    Private m_InitialFuel(3) As Integer ' Fuel in % for 4 Tanks, 1= internal fuel, 2= external fuel until tanks empty,3 = weight as started for takeoff
    ''' <summary>
    ''' The Fuel of the aircraft on takeoff time
    ''' </summary>
    ''' <value>An array of Integer (0 to 3)</value>
    ''' <returns>An array of Integer (0 to 3)</returns>
    Public Property InitialFuel() As Integer()
        Get
            Return m_InitialFuel
        End Get
        Set(ByVal value() As Integer)
            m_InitialFuel = value
        End Set
    End Property

    Private StoresList(64) As StoresStr

    Private PlaneDrag As Integer = 1 ' to control fuel consumption

    ''' <summary>
    ''' Bounds 11 and 64 give 12 by 65 counters, matching the 65 entries (0 to 64) of StoresList.
    ''' </summary>
    Private Tally(11, 64) As Integer ' Array to store stores on hand

    'Aircraft specific information like type, amount of planes, hardpoints and weapons
#End Region

    Public Sub New()
        InitializeComponent()
        ' AllPaintingInWmPaint together with DoubleBuffer paints the form off screen in one pass
        ' to cut flicker.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    Private Sub fclsLoadout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both flags are raised first because setting cboType.SelectedIndex and the seat buttons
        ' below fires their events. blnSkipThis stops the grid refill and blnLoading stops the
        ' weight and fuel recalculation until loading is done.
        blnLoading = True
        blnSkipThis = True

        ' At least one aircraft is kept so that the ReDim below never gets an upper bound of -1
        ' and Aircraft(0) always exists.
        If m_NrOfAc < 1 Then m_NrOfAc = 1

        ReDim Preserve Aircraft(m_NrOfAc - 1) 'resize the aircraft array to the amount of aircraft in formation
        For Acn As Integer = 0 To Aircraft.Length - 1 'reset the loadout array by the size of an empty loadout table
            ' Every aircraft gets 16 hardpoint slots (0 to 15); Preserve keeps any entries already
            ' there.
            ReDim Preserve Aircraft(Acn).LoadoutTable(15)
            For Hpts As Integer = 0 To 15
                If Aircraft(Acn).LoadoutTable(Hpts).WeaponID = 0 Then Aircraft(Acn).LoadoutTable(Hpts).Pylon = -1 : Aircraft(Acn).LoadoutTable(Hpts).Rack = -1
            Next
        Next

        If cboType.Items.Count > 4 Then
            cboType.SelectedIndex = 4
        Else
            cboType.SelectedIndex = 1
        End If

        ' Seat values outside 0 to 3 show the lead button.
        If m_PilotSeat = 0 Then
            rbnLead.Checked = True ' show selected seat
        ElseIf m_PilotSeat = 1 Then
            rbnWingman.Checked = True ' show selected seat
        ElseIf m_PilotSeat = 2 Then
            rbnElemLead.Checked = True ' show selected seat
        ElseIf m_PilotSeat = 3 Then
            rbnElemWingman.Checked = True ' show selected seat
        Else
            rbnLead.Checked = True ' show selected seat
        End If

        ' Lowered before SetSeat so that from here on a change of cboType refills the grid.
        blnSkipThis = False
        SetSeat()

        btnOK.Select() 'set focus to OK button

        If fclsMain.blnMissionLoaded Then
            fclsMain.cntDataCard.IsF16(fclsMain.GetFlightVehId(fclsMain.SelFlightNr))  ' return if F16
        End If

        ' Setting the scroll row throws when the grid has no rows; that case is ignored here.
        Try
            dgvLoadOut.FirstDisplayedScrollingRowIndex = 0 'set vertical scroll bar to the begin of the datagridview
        Catch ex As Exception

        End Try

        ' Cleared only after the controls are set, so the totals are computed once here.
        ' TallyStores runs before WeightsDragsFuel, and FillLabels comes last.
        blnLoading = False

        TallyStores()
        WeightsDragsFuel()
        FillLabels()

        ' When DoClose was set true before the form opened, it closes right after the totals are
        ' computed.
        If m_Close Then CloseForm()

        If fclsMain.MinorPart >= 34 Then
            chbHTS.Visible = False
            chbTgp.Visible = False
        End If
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        If Not blnSkipThis Then
            FillDataGridView()
            ' FirstDisplayedScrollingRowIndex is -1 when no row is shown, and assigning 0 then
            ' would throw.
            If dgvLoadOut.FirstDisplayedScrollingRowIndex > -1 Then dgvLoadOut.FirstDisplayedScrollingRowIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Only after loading; weights, drag and fuel are recomputed before the labels are refilled.
    ''' </summary>
    Private Sub chbTgp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbTgp.CheckedChanged
        If Not blnLoading Then
            WeightsDragsFuel()
            FillLabels()
        End If
    End Sub

    Private Sub chbHTS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbHTS.CheckedChanged
        If Not blnLoading Then
            WeightsDragsFuel()
            FillLabels()
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' All aircraft of the flight are cleared, not only the displayed seat; this relies on
        ' Aircraft having been sized to NrOfAc in Load.
        For Acn As Integer = 0 To m_NrOfAc - 1 'fill complete loadout with no priority and no loadout marker
            For Hpts As Integer = 0 To Aircraft(Acn).LoadoutTable.Length - 1 'set all fields to a default state
                Aircraft(Acn).LoadoutTable(Hpts).WeaponID = 0
                Aircraft(Acn).LoadoutTable(Hpts).WeaponCount = 0
                Aircraft(Acn).LoadoutTable(Hpts).Pylon = -1
                Aircraft(Acn).LoadoutTable(Hpts).Rack = -1
            Next
        Next
        WeightsDragsFuel()
        ' ClearLabels is used instead of FillLabels because every hardpoint has just been emptied.
        ClearLabels()
        FillDataGridView()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CloseForm()
    End Sub

    Private Sub rbnLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnLead.Click
        SetSeat()
    End Sub

    Private Sub rbnWingman_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnWingman.Click
        SetSeat()
    End Sub

    Private Sub rbnElemLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnElemLead.Click
        SetSeat()
    End Sub

    Private Sub rbnElemWingman_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnElemWingman.Click
        SetSeat()
    End Sub

    Private Sub dgvLoadOut_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLoadOut.CellClick
        Dim rn As Integer
        Dim cn As Integer
        Dim DataHeader As String
        DispRow = dgvLoadOut.FirstDisplayedScrollingRowIndex
        rn = dgvLoadOut.CurrentCell.RowIndex ' Get the current Cell coordinates
        cn = dgvLoadOut.CurrentCell.ColumnIndex
        ' Column 0 is not a loadout cell, so clicks there are ignored.
        If cn > 0 Then
            ActiveRow = rn ' save active row
            ActiveHpt = cn ' save active column

            DataHeader = dgvLoadOut.Columns(cn).HeaderText
            ' A header from 1 to 15 is a hardpoint number and replaces the column index as
            ' ActiveHpt; any other header leaves the column index in place.
            If IsNumeric(DataHeader) AndAlso (CDbl(DataHeader) > 0 And CDbl(DataHeader) < 16) Then
                ActiveHpt = CInt(DataHeader)
            End If

            ActiveCell.X = cn + 1
            ActiveCell.Y = rn
            ' Empty cells leave the loadout unchanged.
            If Not dgvLoadOut.CurrentCell.Value = Nothing Then
                ChangeLoadout(rn, cn)
            End If
            dgvLoadOut.Focus()
        End If
    End Sub

    Private Sub FillLoadout()
        ' With no loadout given, the aircraft tables stay as they are.
        If Not m_Loadout Is Nothing Then

            For acn As Integer = 0 To m_NrOfAc - 1
                ' A single loadout entry is copied to every aircraft of the flight. Otherwise
                ' entry acn goes to aircraft acn, so the array needs at least NrOfAc elements.
                If m_Loadout.Length = 1 Then
                    ' Only WeaponID and WeaponCount are copied; Pylon and Rack keep their values.
                    ' WeaponID may hold at most 16 entries to fit LoadoutTable.
                    For Hpts As Integer = 0 To m_Loadout(0).WeaponID.Length - 1
                        Aircraft(acn).LoadoutTable(Hpts).WeaponID = m_Loadout(0).WeaponID(Hpts)
                        Aircraft(acn).LoadoutTable(Hpts).WeaponCount = m_Loadout(0).WeaponCount(Hpts)
                    Next
                Else
                    For Hpts As Integer = 0 To m_Loadout(acn).WeaponID.Length - 1
                        Aircraft(acn).LoadoutTable(Hpts).WeaponID = m_Loadout(acn).WeaponID(Hpts)
                        Aircraft(acn).LoadoutTable(Hpts).WeaponCount = m_Loadout(acn).WeaponCount(Hpts)
                    Next
                End If
            Next

            ' A seat with no aircraft in this flight, e.g. seat 3 in a flight of two, falls back
            ' to the lead's loadout.
            If m_PilotSeat < Aircraft.Length Then
                For Hpt As Integer = 0 To Aircraft(m_PilotSeat).LoadoutTable.Length - 1
                    FillLoadoutTable( _
                                     m_PilotSeat, _
                                     (Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponID), _
                                     (Aircraft(m_PilotSeat).LoadoutTable(Hpt).WeaponCount), _
                                     Hpt, _
                                     Hpt)
                Next
            Else
                For Hpt As Integer = 0 To Aircraft(0).LoadoutTable.Length - 1
                    FillLoadoutTable( _
                                     m_PilotSeat, _
                                     (Aircraft(0).LoadoutTable(Hpt).WeaponID), _
                                     (Aircraft(0).LoadoutTable(Hpt).WeaponCount), _
                                     Hpt, _
                                     Hpt)
                Next
            End If

        End If


    End Sub


End Class
