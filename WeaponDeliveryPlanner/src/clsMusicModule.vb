Imports Un4seen.Bass

''' <summary>
''' Plays the RWR sound files of the threat view through BASS: one stream at a time, looped or once.
''' </summary>
Public Class clsMusicModule

    Private blnInit As Boolean

    Public Sub New()
        blnInit = Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Starts the file and returns its stream handle, 0 when it could not be opened.
    ''' </summary>
    Public Function PlayFile(ByVal FileName As String, ByVal blnLoop As Boolean) As Integer
        If Not blnInit Then Return 0
        Dim Flags As BASSFlag = BASSFlag.BASS_DEFAULT
        If blnLoop Then Flags = BASSFlag.BASS_SAMPLE_LOOP
        Dim Stream As Integer = Bass.BASS_StreamCreateFile(FileName, 0, 0, Flags)
        If Stream <> 0 Then Bass.BASS_ChannelPlay(Stream, False)
        Return Stream
    End Function

    Public Sub StopFile(ByVal Stream As Integer)
        If Stream = 0 Then Exit Sub
        Bass.BASS_ChannelStop(Stream)
        Bass.BASS_StreamFree(Stream)
    End Sub

End Class
