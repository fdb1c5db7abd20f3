Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Drawing.Bitmap
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Math

Imports BMSUtils
Imports SOLDERADial
Imports Microsoft.Win32
Imports WeaponDeliveryPlanner.Database
Imports System.Security.Cryptography
Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' This switch only updates the flag and toolbar buttons. No weather panel is made visible in
    ''' this method.
    ''' </summary>
    Private Sub Weather()
        ' Hides the map group and each listed panel before the flag check, so the previous view
        ' closes even when Weather is already selected.
        grpMap.Visible = False
        Me.cntPopUp.Visible = False
        Me.cntHADB.Visible = False
        Me.cntPerformance.Visible = False
        Me.cntDataCard.Visible = False
        Me.cntThreats.Visible = False
        Me.cntMunition.Visible = False
        ' Re-enables the other toolbar buttons, leaving tsbWeather as the only one disabled
        ' further down, which marks it as the current view.
        tsbCoordinationCard.Enabled = True

        tsbMap.Enabled = True
        tsbDTC.Enabled = True
        tsbPopUp.Enabled = True
        tsbHADB.Enabled = True
        tsbTOSS.Enabled = True
        tsbPerformance.Enabled = True
        tsbDataCard.Enabled = True
        tsbThreats.Enabled = True
        tsbMunition.Enabled = True

        ' A repeat call stops here, after the hiding and enabling above, without setting the flag
        ' or tsbWeather again.
        If strSelectionFlag = "Weather" Then Exit Sub
        Try
            strSelectionFlag = "Weather"
            tsbWeather.Enabled = False
        Catch ex As Exception
            MessageBox.Show("An error with showing the Weather! Error: " & ex.Message, "Switching to", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
