Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    Private Function SaveDataA5Right(ByVal fName As String) As Boolean
        Dim returnVal As Boolean = False
        Dim ext As String = Path.GetExtension(fname)

        '  create the data card image
        Dim _jpgBitmap As Bitmap = CreateJpgData()

        ' crop into A5 right image so that this can be pasted on other tools

        Dim cropWidth As Integer = CInt(pnlPage_1.BackgroundImage.Width / 2)
        Dim cropHeight As Integer = pnlPage_1.BackgroundImage.Height

        Dim _croppedBitmap As Bitmap = New Bitmap(cropWidth, cropHeight)

        '  to crop we draw the original image to a smaller size, using graphics unit to specify the source rectangle
        Dim g As Graphics = Graphics.FromImage(_croppedBitmap)

        ' The source starts at x = cropWidth, taking the right half: a 2000-pixel-wide image
        ' copies pixels 1000 to 1999.
        Dim _sourceRectangle As New Rectangle(cropWidth, 0, cropWidth, cropHeight)
        ' Destination and source are the same size, so pixels are copied without scaling.
        Dim _destinationRectangle As New Rectangle(0, 0, cropWidth, cropHeight)
        g.DrawImage(_jpgBitmap, _destinationRectangle, _sourceRectangle, GraphicsUnit.Pixel)
        g.Dispose()

        ' The extension match is case-sensitive, so ".JPG" or any other extension writes no file
        ' and the function returns False.
        If ext = ".jpg" Then
            _croppedBitmap.Save(fname, Imaging.ImageFormat.Jpeg)
            returnVal = True
        ElseIf ext = ".bmp" Then
            _croppedBitmap.Save(fname, Imaging.ImageFormat.Bmp)
            returnVal = True
        ElseIf ext = ".png" Then
            _croppedBitmap.Save(fname, Imaging.ImageFormat.Png)
            returnVal = True
        End If

        _jpgBitmap.Dispose()
        _croppedBitmap.Dispose()

        Return returnVal
    End Function


End Class
