Public Class fclsStartPicture
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Set up the style needed to draw directly in WM_PAINT handler
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
         ControlStyles.DoubleBuffer, True)

    End Sub
    Private Sub fclsStartPicture_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim sShortVersion As String, sBuild As String, I As Integer
        sShortVersion = Application.ProductVersion
        I = sShortVersion.LastIndexOf(".")
        sBuild = Mid(sShortVersion, I + 2, sShortVersion.Length)
        sShortVersion = Mid(sShortVersion, 1, I)

        lblVersion.Visible = True
        lblVersion.Text = "Version " & sShortVersion & " build " & sBuild


    End Sub
End Class
