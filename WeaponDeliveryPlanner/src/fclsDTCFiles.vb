' Lets the user pick either a callsign DTC file or a mission DTC file, as chosen by the shared
' flag fclsMain.cntDTC.blnLoadCampOrTE. On load, the text box is filled from paths held in
' fclsMain, with defaults built when those paths are empty or missing. Browsing or pressing OK
' runs OK, which writes the chosen path back into fclsMain only if the file exists, and otherwise
' clears that path and shows a warning. The fclsMain fields are the only way the choice leaves
' this form.
Imports System.IO

Public Class fclsDTCFiles

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    Private Sub fclsDTCFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' True selects callsign mode and False selects mission mode.
        If fclsMain.cntDTC.blnLoadCampOrTE = True Then
            lblCallsignName.Text = "Callsign File:"
            If fclsMain.strCallsignFile = "" Then
                ' Records the callsign folder and builds the default path from the user name, such
                ' as the folder plus "pilot.ini" when strUserName is "pilot".
                fclsMain.strLastCallsignDir = fclsMain.strFalconDir & fclsMain.strCallsignLoc
                fclsMain.strCallsignFile = fclsMain.strFalconDir & fclsMain.strCallsignLoc & fclsMain.strUserName & ".ini"
            End If
            txtFileName.Text = fclsMain.strCallsignFile
        ElseIf fclsMain.cntDTC.blnLoadCampOrTE = False Then
            lblCallsignName.Text = "Mission File:"
            ' The last accepted mission file is reused only if it still exists. Otherwise both the
            ' last and the current mission paths are cleared.
            If File.Exists(fclsMain.strLastMissionFile) Then
                fclsMain.strMissionFile = fclsMain.strLastMissionFile
            Else
                fclsMain.strLastMissionFile = ""
                fclsMain.strMissionFile = ""
            End If
            ' With no mission name, the path becomes a wildcard (the folder plus "*.ini").
            ' File.Exists reports that path as missing, so the check below swaps in the fixed
            ' default mission file.
            If fclsMain.strMissionName = "" Then
                fclsMain.strMissionName = "*.ini"
                fclsMain.strMissionFile = fclsMain.strFalconDir & fclsMain.strMissionLoc & fclsMain.strMissionName
            End If

            If File.Exists(fclsMain.strMissionFile) = False Then
                fclsMain.strMissionFile = fclsMain.strFalconDir & fclsMain.strMissionLoc & "-BMS5-001 Multinational War.ini"
            End If
            txtFileName.Text = fclsMain.strMissionFile
        Else
            lblCallsignName.Text = "Callsign File:"
            If fclsMain.strCallsignFile = "" Then
                fclsMain.strCallsignFile = fclsMain.strFalconDir & fclsMain.strCallsignLoc & fclsMain.strUserName & ".ini"
            End If
            txtFileName.Text = fclsMain.strCallsignFile
        End If
    End Sub

    Private Sub btnCallsignBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCallsignBrowse.Click
        Dim obj As New OpenFileDialog
        If fclsMain.cntDTC.blnLoadCampOrTE = True Then
            With obj
                .Title = "Open DTC File"
                .InitialDirectory = fclsMain.strFalconDir & "\User\Config"
                .FileName = fclsMain.strUserName
                .DefaultExt = ".ini"
                .Filter = "Callsign DTC File|*.ini"
            End With
        Else
            With obj
                .Title = "Open DTC File"
                ' An empty text box leaves the start folder blank rather than passing an empty
                ' path to Path.GetDirectoryName.
                .InitialDirectory = If(txtFileName.Text = "", "", Path.GetDirectoryName(txtFileName.Text))
                .FileName = Path.GetFileName(txtFileName.Text)
                .DefaultExt = ".ini"
                .Filter = "Mission DTC File|*.ini"
            End With
        End If
        If obj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = obj.FileName
            ' A chosen file is committed at once only if it exists. Otherwise the new path just
            ' stays in the text box.
            If File.Exists(txtFileName.Text) = True Then
                OK()
            End If
        End If
        obj.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
    End Sub

    Private Sub OK()
        If fclsMain.cntDTC.blnLoadCampOrTE = True Then
            If File.Exists(txtFileName.Text) Then
                fclsMain.strCallsignFile = txtFileName.Text
            Else
                fclsMain.strCallsignFile = ""
                MessageBox.Show("Callsign File does not exist", "Caution", MessageBoxButtons.OK)
            End If
        ElseIf fclsMain.cntDTC.blnLoadCampOrTE = False Then
            If File.Exists(txtFileName.Text) Then
                fclsMain.strMissionFile = txtFileName.Text
                fclsMain.strLastMissionFile = txtFileName.Text
            Else
                fclsMain.strMissionFile = ""
                MessageBox.Show("Mission File does not exist", "Caution", MessageBoxButtons.OK)
            End If
        End If
        ' This is set even after a warning, so the dialog ends with OK while the matching fclsMain
        ' path has been cleared to an empty string.
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without changing any fclsMain path.
        Me.Close()
    End Sub

End Class
