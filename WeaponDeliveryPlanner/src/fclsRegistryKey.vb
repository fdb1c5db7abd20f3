Option Strict Off
Option Explicit On

''' <summary>
''' Asks for the registry key name of the game install (e.g. "4.37") when it could not be found.
''' RegKey is the proposed key on opening and the entered key after OK.
''' </summary>
Public Class fclsRegistryKey
    Inherits System.Windows.Forms.Form

    Private lblKey As New Label
    Private txtKey As New TextBox
    Private WithEvents btnOK As New Button
    Private btnCancel As New Button

    Public Sub New()
        Me.Text = "Registry key of the Falcon install"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(360, 100)
        lblKey.SetBounds(12, 12, 336, 20)
        lblKey.Text = "Key under HKLM\SOFTWARE\Benchmark Sims\Falcon BMS (e.g. 4.37):"
        txtKey.SetBounds(12, 34, 336, 20)
        btnOK.SetBounds(192, 66, 75, 23)
        btnOK.Text = "OK"
        btnCancel.SetBounds(273, 66, 75, 23)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblKey, txtKey, btnOK, btnCancel})
    End Sub

    Public Property RegKey() As String
        Get
            Return txtKey.Text.Trim()
        End Get
        Set(ByVal value As String)
            txtKey.Text = value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
