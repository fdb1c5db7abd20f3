Option Strict Off
Option Explicit On

''' <summary>
''' Progress window shown while long loads run. The caller sets MainLoc, MainWidth and MainHeight
''' to the main window's bounds; the window then opens centred over it.
''' </summary>
Public Class fclsWait
    Inherits System.Windows.Forms.Form

    Public pgbWait As New ProgressBar
    Public lblInfo As New Label
    Public MainLoc As Point
    Public MainWidth As Integer
    Public MainHeight As Integer

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.ControlBox = False
        Me.Size = New Size(700, 116)
        pgbWait.SetBounds(12, 12, 660, 23)
        pgbWait.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        lblInfo.SetBounds(12, 44, 660, 20)
        lblInfo.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(pgbWait)
        Me.Controls.Add(lblInfo)
    End Sub

    Private Sub fclsWait_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Me.StartPosition = FormStartPosition.Manual Then
            Me.Location = New Point(MainLoc.X + (MainWidth - Me.Width) \ 2, MainLoc.Y + (MainHeight - Me.Height) \ 2)
        End If
    End Sub

End Class
