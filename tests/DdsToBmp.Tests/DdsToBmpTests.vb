Imports System.IO
Imports Xunit

' Runs DdsToBmp.exe the way fclsMain.GetDDSTexture of the planner starts it, with spaces in the
' folders passed as %20. The folders carry no trailing "\": Mono's Process reads "\ " in the argument
' string as an escaped space. The program joins folder and file with "\", so it needs MONO_IOMAP=all,
' and an X display (DISPLAY) for its form.
Public Class DdsToBmpTests
    Implements IDisposable

    Private ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "ddstobmp tests " & Guid.NewGuid().ToString("N"))

    Private Function Run(fileName As String) As String
        Dim texDir As String = Path.Combine(Work, "tex dir")
        Dim outDir As String = Path.Combine(Work, "out")
        Directory.CreateDirectory(outDir)
        Dim exe As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(DdsToBmpTests).Assembly.CodeBase).LocalPath), "DdsToBmp.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ -texdir " & texDir.Replace(" ", "%20") &
                                        " -outputdir " & outDir.Replace(" ", "%20") & " -filename " & fileName)
        psi.UseShellExecute = False
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            Assert.True(p.WaitForExit(60000), "DdsToBmp did not quit")
            Assert.Equal(0, p.ExitCode)
        End Using
        Return outDir
    End Function

    ' A8R8G8B8 .dds: 128-byte header, then BGRA rows top to bottom.
    Private Sub WriteDds(file As String, width As Integer, height As Integer, bgra As Byte())
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using w As New BinaryWriter(System.IO.File.Create(file))
            w.Write(&H20534444) : w.Write(124) : w.Write(&H100F) : w.Write(height) : w.Write(width)
            w.Write(width * 4) : w.Write(0) : w.Write(1) : w.Write(New Byte(43) {})
            w.Write(32) : w.Write(&H41) : w.Write(0) : w.Write(32)
            w.Write(&HFF0000) : w.Write(&HFF00) : w.Write(&HFF) : w.Write(&HFF000000UI)
            w.Write(&H1000) : w.Write(New Byte(15) {})
            w.Write(bgra)
        End Using
    End Sub

    <Fact>
    Public Sub ConvertsDdsToBmp()
        ' 2x2: red, green / blue, white.
        WriteDds(Path.Combine(Work, "tex dir", "tile.dds"), 2, 2,
                 {0, 0, 255, 255, 0, 255, 0, 255, 255, 0, 0, 255, 255, 255, 255, 255})
        Dim bmpFile As String = Path.Combine(Run("tile"), "tile.bmp")
        Assert.True(File.Exists(bmpFile))
        Using bmp As New System.Drawing.Bitmap(bmpFile)
            Assert.Equal(New System.Drawing.Size(2, 2), bmp.Size)
            Assert.Equal(&HFFFF0000, bmp.GetPixel(0, 0).ToArgb())
            Assert.Equal(&HFF00FF00, bmp.GetPixel(1, 0).ToArgb())
            Assert.Equal(&HFF0000FF, bmp.GetPixel(0, 1).ToArgb())
            Assert.Equal(&HFFFFFFFF, bmp.GetPixel(1, 1).ToArgb())
        End Using
    End Sub

    ' A missing file and a file that is no texture both end the program without a .bmp.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub WritesNoBmpWhenNoTexture(brokenFileExists As Boolean)
        If brokenFileExists Then
            Directory.CreateDirectory(Path.Combine(Work, "tex dir"))
            File.WriteAllText(Path.Combine(Work, "tex dir", "tile.dds"), "not a texture")
        End If
        Assert.Empty(Directory.GetFiles(Run("tile")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Work) Then Directory.Delete(Work, True)
    End Sub

End Class
