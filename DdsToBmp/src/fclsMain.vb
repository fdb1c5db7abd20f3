' Converts one DDS texture to a BMP when the form loads, then closes the form. CommandLine first
' fills the three public fields from the -texdir, -outputdir and -filename flags, so it must run
' before any path is built. The input path is built from the texture directory and the bare file
' name, LoadDDS decodes it, and the result is saved under the same name with a .bmp extension in
' the output directory. A missing file only sets the window title.
Imports System.IO

Public Class fclsMain

    Public textureDir, outputDir, DdsFileName As String

    Private Sub fclsMain_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim load_dds As New LoadDDS
        Dim tmpbmp As Bitmap
        Dim FullFileName As String

        'paese parameters
        CommandLine()

        ' Strips any folder and extension given with -filename, e.g. "sub\wall.dds" becomes
        ' "wall", so ".dds" is appended exactly once.
        DdsFileName = Path.GetFileNameWithoutExtension(DdsFileName)
        FullFileName = textureDir & "\" & DdsFileName & ".dds"
        ' Collapses the doubled separator left when texdir ends in "\": "C:\tex\\wall.dds" becomes
        ' "C:\tex\wall.dds".
        ' A leading "\\" of a network share path is kept.
        FullFileName = FullFileName.Substring(0, 1) & FullFileName.Substring(1).Replace("\\", "\")

        If File.Exists(FullFileName) Then
            tmpbmp = load_dds.GetTexture(FullFileName)
            If Not tmpbmp Is Nothing Then
                Dim savePath As String = outputDir & "\" & DdsFileName & ".bmp"
                ' Unlike the input path, every doubled separator is collapsed here, including a
                ' leading "\\".
                savePath = savePath.Replace("\\", "\")
                ' Image.Save hands the path to native GDI+, which MONO_IOMAP does not map, so "\" is turned into the system separator here.
                savePath = savePath.Replace("\"c, Path.DirectorySeparatorChar)
                Try
                    tmpbmp.Save(savePath, System.Drawing.Imaging.ImageFormat.Bmp)
                Catch ex As Exception
                    ' A failed save closes the form without writing anything.
                    Me.Close()
                End Try
            End If
        Else
            Me.Text = "File not found: " & DdsFileName
        End If

        Me.Close()

    End Sub

    Private Sub CommandLine()

        Dim Arguments() As String = System.Environment.GetCommandLineArgs()

        ' Starts at 1 because element 0 is the program's own path.
        For i As Integer = 1 To Arguments.Length - 1
            ' Flags match in any letter case, and unrecognised arguments are skipped.
            Select Case LCase(Arguments(i))
                Case "-texdir"
                    i += 1
                    ' A flag given as the last argument has no value, so parsing stops and that
                    ' field stays Nothing.
                    If i > Arguments.Length - 1 Then Exit For
                    textureDir = Arguments(i)
                    ' Decodes "%20" so a folder with spaces can be passed as one argument, e.g.
                    ' "C:\My%20Tex" becomes "C:\My Tex". The file name is not decoded.
                    textureDir = Replace(textureDir, "%20", " ")
                Case "-outputdir"
                    i += 1
                    If i > Arguments.Length - 1 Then Exit For
                    outputDir = Arguments(i)
                    outputDir = Replace(outputDir, "%20", " ")
                Case "-filename"
                    i += 1
                    If i > Arguments.Length - 1 Then Exit For
                    DdsFileName = Arguments(i)
            End Select
        Next


    End Sub

    ''' <summary>
    ''' Loads the same way as LoadDDS.GetTexture but needs no instance, and returns Nothing when
    ''' DevIL throws.
    ''' </summary>
    Public Shared Function GetTexture(fName As String) As Bitmap
        Try
            GetTexture = DevIL.DevIL.LoadBitmap(fName)

        Catch ex As Exception

        End Try
    End Function

End Class
