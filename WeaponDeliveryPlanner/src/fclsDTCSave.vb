#Region " Imports "

Imports System.Windows.Forms

#End Region

''' <summary>
''' Lets the user pick the file that DTC data is saved to: a callsign file or a mission file,
''' depending on fclsMain.cntDTC.blnLoadCampOrTE. Load fills the single text box with a stored or
''' default path, Browse can replace it, and OK writes it back to fclsMain's shared path fields. The
''' form itself never opens or writes the file; it only passes the path through fclsMain.
''' </summary>
Public Class fclsDTCSave

#Region " Form Handlers "

    Public Sub New()
        Me.InitializeComponent()

        ' Double buffering with all painting in WM_PAINT reduces flicker when the form redraws.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

    Private Sub fclsDTCSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If fclsMain.cntDTC.blnLoadCampOrTE = True Then
            lblCallsignName.Text = "Callsign File:"
            ' A default is built only when no callsign file is set yet, so a path chosen earlier
            ' survives reopening the form.
            If fclsMain.strCallsignFile = "" Then fclsMain.strCallsignFile = fclsMain.strFalconDir & fclsMain.strCallsignLoc & fclsMain.strUserName & ".ini"
            txtCallsignFile.Text = fclsMain.strCallsignFile
        ElseIf fclsMain.cntDTC.blnLoadCampOrTE = False Then
            lblCallsignName.Text = "Mission File:"
            ' The last mission path is reused only if that file still exists on disk; the default
            ' below can still replace it.
            If System.IO.File.Exists(fclsMain.strLastMissionFile) = True Then fclsMain.strMissionFile = fclsMain.strLastMissionFile
            ' The default is built only when the mission name is empty; otherwise the current
            ' mission file is shown as it stands.
            If fclsMain.strMissionName = "" Then
                fclsMain.strMissionName = "Mission.ini"
                fclsMain.strMissionFile = fclsMain.strFalconDir & fclsMain.strMissionLoc & fclsMain.strMissionName
            End If
            txtCallsignFile.Text = fclsMain.strMissionFile
        Else
            lblCallsignName.Text = "Callsign File:"
            If fclsMain.strCallsignFile = "" Then fclsMain.strCallsignFile = fclsMain.strFalconDir & fclsMain.strCallsignLoc & fclsMain.strUserName & ".ini"
            txtCallsignFile.Text = fclsMain.strCallsignFile
        End If
    End Sub

    Private Sub btnCallsignBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCallsignBrowse.Click
        Dim ofd As New SaveFileDialog
        If fclsMain.cntDTC.blnLoadCampOrTE = True Then
            With ofd
                .Title = "Open DTC File"
                ' Callsign browsing starts in the fixed User\Config folder, not in strCallsignLoc.
                .InitialDirectory = fclsMain.strFalconDir & "\User\Config"
                .FileName = fclsMain.strUserName
                .DefaultExt = ".ini"
                .Filter = "Callsign DTC File|*.ini"
            End With
        Else
            With ofd
                .Title = "Open DTC File"
                .InitialDirectory = fclsMain.strFalconDir & fclsMain.strMissionLoc
                ' Only the file name is preset here; the folder comes from InitialDirectory.
                .FileName = System.IO.Path.GetFileName(fclsMain.strMissionFile)
                .DefaultExt = ".ini"
                .Filter = "Mission DTC File|*.ini"
            End With
        End If
        ' Only OK replaces the text, so cancelling the browser keeps whatever was typed.
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtCallsignFile.Text = ofd.FileName
        End If
        ofd.Dispose()
    End Sub

    ''' <summary>
    ''' The button's DialogResult closes the form after this runs. The path is stored as typed,
    ''' unchecked; the next Load offers it again.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If fclsMain.cntDTC.blnLoadCampOrTE = True Then
            fclsMain.strCallsignFile = txtCallsignFile.Text
        ElseIf fclsMain.cntDTC.blnLoadCampOrTE = False Then
            ' Setting strLastMissionFile as well lets the next Load bring this path back if the
            ' file exists by then.
            fclsMain.strMissionFile = txtCallsignFile.Text
            fclsMain.strLastMissionFile = txtCallsignFile.Text
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is written back here, though Load may already have stored defaults in fclsMain.
        Me.Close()
    End Sub

#End Region

End Class
