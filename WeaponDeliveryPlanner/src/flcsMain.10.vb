' Patches the bullseye position into a file held as one byte buffer. The file is read whole, and
' the leading 32-bit value locates a directory that is then walked. Each entry whose name ends in
' .CMP is decompressed, changed, recompressed and put back in place. Every read is checked with
' IsInBuffer, so a bad offset or length ends the pass early. The file is overwritten only after
' the loop, with a buffer of its original length.
Option Explicit On
Option Strict On

Imports BMSUtils.F4Utils
Imports BMSUtils.F4Structs

Imports System.IO
Imports System.Text
Imports System.Math
Imports BMSUtils

Partial Public Class flcsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Any failed check returns before the write, so the file is left untouched and entries already
    ''' patched in the buffer are discarded.
    ''' </summary>
    Private Sub SaveTE()

        filename = TeFile

        Dim strLen As Integer
        Dim numTextures As Integer
        Dim dataLen As Integer

        Dim _name As String
        Dim _off As UInteger
        Dim _cmpLen As UInteger
        Dim _unLen As Integer
        Dim offOld As Integer
        Dim offNew As Integer
        Dim cLen As Integer

        Dim fi As New IO.FileInfo(filename)
        Dim byteBuf() As Byte

        ' The whole file is held in memory, and CInt limits it to lengths that fit an Integer.
        ReDim byteBuf(CInt(fi.Length - 1))

        Using teStream As New IO.FileStream(filename, IO.FileMode.Open)

            teStream.Seek(0, IO.SeekOrigin.Begin)

            teStream.Read(byteBuf, 0, byteBuf.Length)
            teStream.Close()

        End Using

        If Not IsInBuffer(byteBuf, 0, 4) Then
            Return
        End If

        ' The first 32-bit value is the directory offset. For example, 100 puts the texture count
        ' at 100 and the first entry at 104.
        dataLen = BitConverter.ToInt32(byteBuf, 0)
        offNew = dataLen

        If Not IsInBuffer(byteBuf, offNew, 4) Then
            Return
        End If

        numTextures = BitConverter.ToInt32(byteBuf, offNew)
        offNew += 4

        Dim data() As Byte = Nothing
        Dim fileData() As Byte = Nothing

        For i As Integer = 0 To numTextures - 1

            If Not IsInBuffer(byteBuf, offNew, 1) Then
                Return
            End If

            ' Each entry is a one-byte name length, the name, a 32-bit block offset and a 32-bit
            ' block length. For a length of 8 at 104, the name fills 105 to 112, the offset is at
            ' 113, the length is at 117, and the next entry starts at 121.
            strLen = byteBuf(offNew)
            offNew += 1

            If Not IsInBuffer(byteBuf, offNew, CLng(strLen) + 8) Then
                Return
            End If

            _name = System.Text.Encoding.Default.GetString(byteBuf, offNew, strLen)
            offNew += strLen

            _off = BitConverter.ToUInt32(byteBuf, offNew)
            offNew += 4

            _cmpLen = BitConverter.ToUInt32(byteBuf, offNew)
            offNew += 4

            Dim fi2 As New IO.FileInfo(_name)

            ' Entries that are not .CMP are left unchanged but still advance offNew past their
            ' fields.
            If fi2.Extension.ToUpperInvariant = ".CMP" Then
                If Not IsInBuffer(byteBuf, _off, 8) Then
                    Return
                End If

                ' A .CMP block starts with its compressed and uncompressed lengths, then the
                ' compressed bytes. offOld keeps the block start for the write-back.
                Dim offPos As Integer = CInt(_off)
                offOld = offPos
                cLen = BitConverter.ToInt32(byteBuf, offPos)
                offPos += 4
                _unLen = BitConverter.ToInt32(byteBuf, offPos)
                offPos += 4

                ' A size of at least 1950 makes indices 1946 to 1949 exist. The decompressed
                ' result is checked again in case the codec returns fewer bytes.
                If _unLen < 1950 OrElse Not IsInBuffer(byteBuf, offPos, cLen) Then
                    Return
                End If

                Dim cp(cLen) As Byte

                Array.Copy(byteBuf, offPos, cp, 0, cLen)
                data = Lzss.Codec.Decompress(cp, _unLen)

                If data Is Nothing OrElse data.Length < 1950 Then
                    Return
                End If

                Dim HoCx(2) As Byte
                Dim HoCy(2) As Byte

                ' Only the first two bytes of each value's BitConverter form are stored, X before
                ' Y.
                HoCx = BitConverter.GetBytes(CampaignTable(0).BullseyeX)
                HoCy = BitConverter.GetBytes(CampaignTable(0).BullseyeY)

                data(1946) = HoCx(0)
                data(1947) = HoCx(1)
                data(1948) = HoCy(0)
                data(1949) = HoCy(1)

                ' The new compressed block is written back at the same offset, replacing the old
                ' one, and the buffer keeps its original length. A block longer than the old one
                ' would run into the next entry, so the file is then left as it was.
                cp = Lzss.Codec.Compress(data)
                If cp.Length > cLen Then
                    Return
                End If
                cLen = cp.Length

                ' The new block is no longer than the old one, so it fits in the old space;
                ' leftover bytes of the old block stay after it.
                If Not IsInBuffer(byteBuf, CLng(offOld) + 8, cLen) Then
                    Return
                End If

                Dim Lbuf(4) As Byte
                Dim unLbuf(4) As Byte

                Lbuf = BitConverter.GetBytes(cLen)
                unLbuf = BitConverter.GetBytes(_unLen)

                Array.Copy(Lbuf, 0, byteBuf, offOld, 4)
                Array.Copy(unLbuf, 0, byteBuf, offOld + 4, 4)
                Array.Copy(cp, 0, byteBuf, offOld + 8, cLen)
                ' The directory entry's length (header and data) follows the new block.
                Array.Copy(BitConverter.GetBytes(cLen + 8), 0, byteBuf, offNew - 4, 4)

            End If
        Next

        ' The buffer is written over the existing file from its start, and because its length is
        ' unchanged every byte is replaced. Any exception ends the save without the message.
        Try

            Using teStream As New IO.FileStream(filename, IO.FileMode.Open)

                teStream.Write(byteBuf, 0, byteBuf.Length)
                teStream.Close()

            End Using

            MessageBox.Show("BullsEye saved")

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Long arithmetic keeps offset plus count from overflowing, so a huge length read from the
    ''' file fails the check instead of wrapping; negative values fail as well.
    ''' </summary>
    Private Shared Function IsInBuffer(ByVal buf() As Byte, ByVal offset As Long, ByVal count As Long) As Boolean
        Return offset >= 0 AndAlso count >= 0 AndAlso offset + count <= buf.Length
    End Function

End Class
