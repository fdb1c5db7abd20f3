Option Strict Off
Option Explicit On

''' <summary>
''' Shows the pre-planned threat point clicked on the map: its coordinates (set on the main form
''' before the dialog opens) and, for a point of the campaign or mission PPT table (PptNr &gt;= 0),
''' its name, code and range. With Delete set the point can be removed from that table.
''' </summary>
Public Class fclsPPT
    Inherits System.Windows.Forms.Form

    Public Delete As Boolean = False
    Public PptNr As Integer = -1

    Private lblInfo As New Label
    Private WithEvents btnDelete As New Button
    Private btnClose As New Button

    Public Sub New()
        Me.Text = "PPT"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(320, 130)
        lblInfo.SetBounds(12, 12, 296, 72)
        btnDelete.SetBounds(152, 96, 75, 23)
        btnDelete.Text = "Delete"
        btnClose.SetBounds(233, 96, 75, 23)
        btnClose.Text = "Close"
        btnClose.DialogResult = DialogResult.Cancel
        Me.CancelButton = btnClose
        Me.Controls.AddRange(New Control() {lblInfo, btnDelete, btnClose})
    End Sub

    ' The campaign table when the map shows the callsign (campaign) plan, else the mission table
    Private Function Table() As fclsMain.Camp_PPT()
        If fclsMain.chbCallsign.Checked Then Return fclsMain.tblCampPPT
        Return fclsMain.tblMissionPPT
    End Function

    Private Sub fclsPPT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim s As String = fclsMain.lblCoordinates.Text & vbCrLf & "Elevation: " & CInt(fclsMain.FixElv) & " ft"
        If PptNr >= 0 AndAlso PptNr < Table().Length Then
            With Table()(PptNr)
                s = "PPT " & (PptNr + 1) & ": " & .Name & " (" & .Code & ")" & vbCrLf & _
                    "Range: " & Math.Round(.FalconRNG * clsPhyconst.FT_TO_NM, 1) & " nm" & vbCrLf & s
            End With
        End If
        lblInfo.Text = s
        btnDelete.Enabled = Delete AndAlso PptNr >= 0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Table()(PptNr) = New fclsMain.Camp_PPT
        Table()(PptNr).Name = ""
        Table()(PptNr).Code = ""
        If fclsMain.cntDTC.blnCamp_TE Then
            fclsMain.cntDTC.blnCallsignSaved = False
        Else
            fclsMain.cntDTC.blnMissionSaved = False
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
