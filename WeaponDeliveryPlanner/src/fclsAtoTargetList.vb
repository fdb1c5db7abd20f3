Option Strict Off
Option Explicit On

''' <summary>
''' The ATO's target list: every flight of the campaign with each target its waypoints name
''' (callsign, mission, waypoint, target, target id).
''' </summary>
Public Class fclsAtoTargetList
    Inherits System.Windows.Forms.Form

    Public lvwTargets As New ListView

    ''' <summary>
    ''' The list is built in code. The five columns follow the order in which FillList adds the item
    ''' and its sub items.
    ''' </summary>
    Public Sub New()
        Me.Text = "ATO Target List"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(640, 480)
        lvwTargets.Dock = DockStyle.Fill
        lvwTargets.View = View.Details
        lvwTargets.FullRowSelect = True
        lvwTargets.Columns.Add("Flight", 110)
        lvwTargets.Columns.Add("Mission", 110)
        lvwTargets.Columns.Add("Stpt", 45)
        lvwTargets.Columns.Add("Target", 280)
        lvwTargets.Columns.Add("ID", 70)
        Me.Controls.Add(lvwTargets)
    End Sub

    Private Sub fclsAtoTargetList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        FillList()
    End Sub

    Public Sub FillList()
        ' Clearing first lets FillList run again without duplicating rows.
        lvwTargets.Items.Clear()
        If fclsMain.FlightTable Is Nothing Then Exit Sub
        For f As Integer = 0 To fclsMain.FlightTable.Length - 1
            Dim flt As BMSUtils.Flight = fclsMain.FlightTable(f)
            If flt Is Nothing OrElse flt.waypoints Is Nothing Then Continue For
            Dim Callsign As String = ""
            ' The callsign is the table name followed by the flight number. An id beyond the table
            ' leaves the column empty.
            If fclsMain.CallsignTable IsNot Nothing AndAlso flt.callsign_id < fclsMain.CallsignTable.Length Then
                Callsign = fclsMain.CallsignTable(flt.callsign_id).Name & flt.callsign_num
            End If
            For w As Integer = 0 To flt.waypoints.Length - 1
                Dim Tgt As BMSUtils.F4Structs.VU_ID = flt.waypoints(w).TargetID
                ' A waypoint whose target num_ is 0 adds no row. The Stpt column is 1-based, w+1.
                If Tgt.num_ = 0 Then Continue For
                Dim it As ListViewItem = lvwTargets.Items.Add(Callsign)
                it.SubItems.Add(fclsMain.GetMissionName(flt.mission))
                it.SubItems.Add(CStr(w + 1))
                it.SubItems.Add(fclsMain.GetTgtName(Tgt))
                it.SubItems.Add(CStr(Tgt.num_))
            Next
        Next
    End Sub

End Class
