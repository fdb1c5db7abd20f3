''' <summary>
''' Loads an image file through DevIL into a Bitmap and returns Nothing when loading throws, because
''' the caught exception leaves the return value unassigned.
''' </summary>
Public Class LoadDDS

    Public Function GetTexture(fName As String) As Bitmap
        Try
            GetTexture = DevIL.DevIL.LoadBitmap(fName)

        Catch ex As Exception

        End Try
    End Function

End Class
