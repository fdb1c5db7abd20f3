' Stand-in for Bass.Net (Un4seen.Bass.Bass), with the calls clsMusicModule makes. These machines have no audio device:
' a stream opens and checks its file (RIFF/WAVE header) and then "plays" silently until stopped.
Imports System.IO

Public Enum BASSInit
    BASS_DEVICE_DEFAULT = 0
End Enum

<Flags>
Public Enum BASSFlag
    BASS_DEFAULT = 0
    BASS_SAMPLE_LOOP = 4
End Enum

Public NotInheritable Class Bass

    Private Shared ReadOnly Channels As New Dictionary(Of Integer, Boolean)
    Private Shared NextHandle As Integer = 1
    Private Shared Initialized As Boolean

    Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As IntPtr) As Boolean
        Initialized = True
        Return True
    End Function

    ''' <summary>Opens the file; returns a stream handle, or 0 when not initialised or the file can't be read as a sound.</summary>
    Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
        If Not Initialized Then Return 0
        Try
            Using br As New BinaryReader(IO.File.OpenRead(file))
                If br.BaseStream.Length < 12 Then Return 0
                Dim riff = New String(br.ReadChars(4)) : br.ReadInt32()
                Dim wave = New String(br.ReadChars(4))
                If riff <> "RIFF" OrElse wave <> "WAVE" Then Return 0
            End Using
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
        Dim h = NextHandle
        NextHandle += 1
        Channels(h) = False
        Return h
    End Function

    Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
        If Not Channels.ContainsKey(handle) Then Return False
        Channels(handle) = True
        Return True
    End Function

    Public Shared Function BASS_ChannelStop(ByVal handle As Integer) As Boolean
        If Not Channels.ContainsKey(handle) Then Return False
        Channels(handle) = False
        Return True
    End Function

    Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
        Return Channels.Remove(handle)
    End Function

End Class
