' Stand-in for Bass.Net (Un4seen.Bass.Bass), with the calls clsMusicModule makes. These machines have no audio device:
' a stream opens and checks its file (RIFF/WAVE header, length from the data chunk) and then "plays" silently for that
' length, or until stopped when it loops.
Imports System.IO

Public Enum BASSInit
    BASS_DEVICE_DEFAULT = 0
End Enum

<Flags>
Public Enum BASSFlag
    BASS_DEFAULT = 0
    BASS_SAMPLE_LOOP = 4
End Enum

Public Enum BASSActive
    BASS_ACTIVE_STOPPED = 0
    BASS_ACTIVE_PLAYING = 1
End Enum

Public NotInheritable Class Bass

    Private Class Channel
        Public FileName As String
        Public Seconds As Double
        Public Looping As Boolean
        Public Started As DateTime
        Public Playing As Boolean
    End Class

    Private Shared ReadOnly Channels As New Dictionary(Of Integer, Channel)
    Private Shared NextHandle As Integer = 1
    Private Shared Initialized As Boolean

    Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As IntPtr) As Boolean
        Initialized = True
        Return True
    End Function

    ''' <summary>Opens the file; returns a stream handle, or 0 when not initialised or the file can't be read as a sound.</summary>
    Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
        If Not Initialized Then Return 0
        Dim seconds As Double
        Try
            Using br As New BinaryReader(IO.File.OpenRead(file))
                If br.BaseStream.Length < 12 Then Return 0
                Dim riff = New String(br.ReadChars(4)) : br.ReadInt32()
                Dim wave = New String(br.ReadChars(4))
                If riff = "RIFF" AndAlso wave = "WAVE" Then
                    Dim byteRate As Integer
                    Do While br.BaseStream.Position + 8 <= br.BaseStream.Length
                        Dim id = New String(br.ReadChars(4))
                        Dim size = br.ReadInt32()
                        If id = "fmt " Then
                            br.ReadInt32() : byteRate = br.ReadInt32()
                            br.BaseStream.Seek(size - 8, SeekOrigin.Current)
                        ElseIf id = "data" Then
                            If byteRate > 0 Then seconds = size / byteRate
                            Exit Do
                        Else
                            br.BaseStream.Seek(size, SeekOrigin.Current)
                        End If
                    Loop
                End If
            End Using
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
        Dim h = NextHandle
        NextHandle += 1
        Channels(h) = New Channel With {.FileName = file, .Seconds = seconds, .Looping = (flags And BASSFlag.BASS_SAMPLE_LOOP) <> 0}
        Return h
    End Function

    Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
        If Not Channels.ContainsKey(handle) Then Return False
        Dim c = Channels(handle)
        If restart OrElse Not c.Playing Then c.Started = DateTime.Now
        c.Playing = True
        Return True
    End Function

    Public Shared Function BASS_ChannelIsActive(ByVal handle As Integer) As BASSActive
        If Not Channels.ContainsKey(handle) Then Return BASSActive.BASS_ACTIVE_STOPPED
        Dim c = Channels(handle)
        If c.Playing AndAlso Not c.Looping AndAlso (DateTime.Now - c.Started).TotalSeconds >= c.Seconds Then c.Playing = False
        Return If(c.Playing, BASSActive.BASS_ACTIVE_PLAYING, BASSActive.BASS_ACTIVE_STOPPED)
    End Function

    Public Shared Function BASS_ChannelStop(ByVal handle As Integer) As Boolean
        If Not Channels.ContainsKey(handle) Then Return False
        Channels(handle).Playing = False
        Return True
    End Function

    Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
        Return Channels.Remove(handle)
    End Function

End Class
