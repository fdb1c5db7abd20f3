Imports BMSUtils
Imports BMSUtils.F4Structs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fclsLoadout
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRack1 As System.Windows.Forms.Label
    Friend WithEvents lblRack2 As System.Windows.Forms.Label
    Friend WithEvents lblRack4 As System.Windows.Forms.Label
    ''' <summary>
    ''' There are four position buttons, one per flight member, so at most four aircraft can be
    ''' edited. The four position flags further down are declared in the same order.
    ''' </summary>
    Friend WithEvents rbnLead As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWingman As System.Windows.Forms.RadioButton
    Friend WithEvents rbnElemWingman As System.Windows.Forms.RadioButton
    Friend WithEvents rbnElemLead As System.Windows.Forms.RadioButton
    Friend WithEvents lblRack10 As System.Windows.Forms.Label
    Friend WithEvents lblPylon10 As System.Windows.Forms.Label
    Friend WithEvents lblAmount10 As System.Windows.Forms.Label
    Friend WithEvents lblWpn10 As System.Windows.Forms.Label
    Friend WithEvents lblRack11 As System.Windows.Forms.Label
    Friend WithEvents lblPylon11 As System.Windows.Forms.Label
    Friend WithEvents lblAmount11 As System.Windows.Forms.Label
    Friend WithEvents lblWpn11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Hardpoint 5 has extra left and right labels beside lblHpt5. That gives eleven hardpoint
    ''' labels, matching the eleven weapon, amount, pylon and rack labels (lblWpn1 to lblWpn11 and
    ''' so on). Any layout change must keep these label sets in step.
    ''' </summary>
    Friend WithEvents lblHpt5L As System.Windows.Forms.Label
    Friend WithEvents lblHpt5R As System.Windows.Forms.Label
    Friend WithEvents lblFuelIntW As System.Windows.Forms.Label
    Friend WithEvents lblFuelInt As System.Windows.Forms.Label
    Friend WithEvents lblFuelExtW As System.Windows.Forms.Label
    Friend WithEvents lblFuelExt As System.Windows.Forms.Label
    Friend WithEvents lblFuelUsedW As System.Windows.Forms.Label
    Friend WithEvents lblFuelUsed As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid holds Column0 to Column13 plus QTY, fifteen columns in all. The numbered names do
    ''' not follow display order, so look a column up by name rather than by index.
    ''' </summary>
    Friend WithEvents Column0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private blnLoading As Boolean 'Flag to tell weather dialog is loading
    Private blnSkipThis As Boolean 'ToolTip handling
    Private m_Close As Boolean 'if clicking cancel the flighteditor form won´t get the loadout...
    ''' <summary>
    ''' Being a Boolean, this can tell only two versions apart. Supporting a third would need a
    ''' different type here and at every place that tests it.
    ''' </summary>
    Private m_Version As Boolean 'which F4 version
    ''' <summary>
    ''' These arrays are declared without bounds, so they stay Nothing until something assigns them.
    ''' Any access before the data files and the database record are loaded throws a
    ''' NullReferenceException.
    ''' </summary>
    Private m_Loadout() As F4Structs.LoadoutStruct 'Loadet Record from DB...
    Private m_classTableEntries() As F4Structs.Falcon4EntityClassType 'Array with entries from classtable.dat
    Private m_WeaponDataEntries() As F4Structs.WeaponClassDataType  'Array with entries from weapdata.dat
    Private m_WeaponListDataTable() As F4Structs.WeaponListDataType 'Array with weapondatatable.dat contents
    Private m_SimWeaponDataEntries() As F4Structs.SimWeaponDataType 'Array with entries from simweapdata.dat
    Private m_VehicleDataEntries() As F4Structs.VehicleClassDataType 'Array with entries from vehdata.dat
    Private m_AcNr As Integer 'Aircraft Number
    Private m_NrOfAc As Integer 'Number of actually available aircraft
    Private m_FuelUsed As Integer 'Fuel used for MAIN ROUTE SEGMENT
    Private m_BmsRackDataTable As BMSRacks  'Aircraft Racks


    Private Aircraft() As AC			  'AC Array processing
    Private OldRow As Integer			  'OLD ROW Index
    Private ActiveRow As Integer		  'Active ROW Index
    Private ActiveHpt As Integer		  'Active HardPoint
    Private ActiveCell As Point			  'Active Cell

    Private EmptyWeight As Integer		  'EmptyWeight
    Private LoadWeight As Integer		  'LoadWeight
    Private GrossWeight As Integer		  'GrossWeight
    Private MaxWeight As Integer		  'MaxWeight
    Private LoadDrag As Integer			  'Load Drag
    Private TotalDrag As Integer		  'TotalDrag Pylon + Fuselage
    Private IntFuel As Integer			  'Fuel Int.
    Private ExtFuel As Integer			  'Fuel Ext.
    Private FuelCap As Integer			  'Fuel Cap.
    Private UsedFuel As Integer			  'Used Fuel for the takeoff mission
    Private TotalFuel As Integer		  'Total internal, external and fuel
    Private blnLead As Boolean
    Private blnWing As Boolean
    Private blnElmLead As Boolean
    Private blnElmWing As Boolean
    Private DispRow As Integer			  'Dispenser Row Pointer
    Private m_PilotSeat As Integer

    ''' <summary>
    ''' This attribute makes the debugger step over this routine, because it is designer code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form is always disposed, even if disposing the
        ' designer components throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer.
            ' The container is Nothing when the designer has added no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs after the designer components are released, so the form's own handle and
            ' child controls go last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
