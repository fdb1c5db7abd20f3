Option Strict Off
Option Explicit On

''' <summary>
''' Asks for the user (pilot) name when Setup.ini holds none; OK stores it in fclsMain.strUserName.
''' </summary>
Public Class fclsUserName
    Inherits System.Windows.Forms.Form

    Private lblName As New Label
    ''' <summary>
    ''' Public so callers can reach the box directly, but Load replaces whatever text was set before
    ''' the form shows.
    ''' </summary>
    Public txtUserName As New TextBox
    Private WithEvents btnOK As New Button
    Private btnCancel As New Button

    Public Sub New()
        Me.Text = "User name"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(300, 100)
        lblName.SetBounds(12, 12, 276, 20)
        lblName.Text = "Your pilot name:"
        txtUserName.SetBounds(12, 34, 276, 20)
        btnOK.SetBounds(132, 66, 75, 23)
        btnOK.Text = "OK"
        btnCancel.SetBounds(213, 66, 75, 23)
        btnCancel.Text = "Cancel"
        ' Cancel closes the dialog through DialogResult alone and leaves fclsMain.strUserName
        ' unchanged.
        btnCancel.DialogResult = DialogResult.Cancel
        ' Enter goes through btnOK_Click, so the blank-name check also applies to the keyboard.
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblName, txtUserName, btnOK, btnCancel})
    End Sub

    Private Sub fclsUserName_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        txtUserName.Text = fclsMain.strUserName
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' A blank or whitespace-only entry keeps the dialog open. Only the trimmed text is stored,
        ' so "  Viper " becomes "Viper".
        If txtUserName.Text.Trim() = "" Then Exit Sub
        fclsMain.strUserName = txtUserName.Text.Trim()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
