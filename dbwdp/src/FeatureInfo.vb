' Reads and writes the feature-info table as a binary file: a 2-byte record count followed by
' 52-byte records. Each record holds Ignore, a 30-byte name, Shape, Size, Lenght, Width and an
' 11-byte color. ReadFeature and WriteFeatureInfo use the same layout and the system ANSI code
' page, so a table that was read can be written back in the same form.
Imports System.IO

Public Class FeatureInfo

    ''' <summary>
    ''' A missing file gives Nothing and a count of 0 gives an empty array. For count 2, the records
    ''' span 2 + 2 × 52 = 106 bytes.
    ''' </summary>
    Public Function ReadFeature(ByVal FedInfoFile As String) As DatabaseStructs.FedInfo()

        If (Not File.Exists(FedInfoFile)) Then Return Nothing

        Dim data As FileStream
        data = New FileStream(FedInfoFile, FileMode.Open, FileAccess.Read)

        Dim chunk(CType(data.Length, Integer)) As Byte
        data.Read(chunk, 0, CType(data.Length, Integer))
        data.Close()
        Dim FedItemCount As Short
        Dim address As Integer = 0

        FedItemCount = BitConverter.ToInt16(chunk, address)
        address += 2

        Dim FedInfos((FedItemCount) - 1) As DatabaseStructs.FedInfo

        For i = 0 To (FedItemCount) - 1

            Dim m As New DatabaseStructs.FedInfo

            m.Ignore = Buffer.GetByte(chunk, address)
            address += 1

            Array.Resize(m.Name, 30)
            ' The 30 decoded characters keep any padding, which lets WriteFeatureInfo copy exactly
            ' 30 bytes back.
            m.Name = System.Text.Encoding.Default.GetString(chunk, address, 30)
            address += 30

            m.Shape = Buffer.GetByte(chunk, address)
            address += 1

            m.Size = Buffer.GetByte(chunk, address)
            address += 1

            m.Lenght = BitConverter.ToSingle(chunk, address)
            address += 4

            m.Width = BitConverter.ToSingle(chunk, address)
            address += 4

            Array.Resize(m.Color, 11)
            m.Color = System.Text.Encoding.Default.GetString(chunk, address, 11)
            address += 11

            FedInfos(i) = m

        Next

        Return FedInfos
    End Function

    ''' <summary>
    ''' Writes the first numFedInfo records of FedInfoTable, replacing any existing file.
    ''' </summary>
    Public Sub WriteFeatureInfo(ByVal FedInfoTable As DatabaseStructs.FedInfo(), ByVal numFedInfo As Short, ByVal fileName As String)
        Dim fileSize As Int32 = 0
        For i = 0 To numFedInfo - 1
            fileSize += 1 '1 FedIgnore
            fileSize += 30 'String
            fileSize += 1 '1 Fedshape
            fileSize += 1 '1 FedSize
            fileSize += 4 '4 Fedlenght
            fileSize += 4 '4 Fedwidth
            fileSize += 11 'String
        Next

        Try
            ' With numFedInfo 0, 0 / 0 is NaN, so converting it to Long throws and the sub returns
            ' without creating a file.
            Dim test As Long = CType(fileSize / numFedInfo, Long)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Adds the 2-byte count header; 3 records give 3 × 52 + 2 = 158.
        fileSize += 2
        Dim chunk(fileSize) As Byte
        Dim address As Int32 = 0

        Array.Copy(BitConverter.GetBytes(numFedInfo), 0, chunk, 0, 2)
        address += 2

        ' Reused for every record; each pass overwrites the first 30 and 11 bytes before copying
        ' them.
        Dim nameBuf(30) As Byte
        Dim colorBuf(11) As Byte

        For i = 0 To numFedInfo - 1

            ' GetBytes gives two bytes for the Short and only the first is copied, which on a
            ' little-endian machine is the byte value itself. Shape and Size below use the same
            ' step.
            Array.Copy(BitConverter.GetBytes(CType(FedInfoTable(i).Ignore, Short)), 0, chunk, address, 1)
            address += 1

            ' Name must hold at least 30 chars and Color at least 11, or these loops throw.
            ' Both are encoded with the system ANSI code page, as ReadFeature decodes them.
            Dim nameBytes() As Byte = System.Text.Encoding.Default.GetBytes(FedInfoTable(i).Name)
            For L = 0 To 29
                nameBuf(L) = nameBytes(L)
            Next
            Array.Copy(nameBuf, 0, chunk, address, 30)
            address += 30

            Array.Copy(BitConverter.GetBytes(CType(FedInfoTable(i).Shape, Short)), 0, chunk, address, 1)
            address += 1

            Array.Copy(BitConverter.GetBytes(CType(FedInfoTable(i).Size, Short)), 0, chunk, address, 1)
            address += 1

            Array.Copy(BitConverter.GetBytes(FedInfoTable(i).Lenght), 0, chunk, address, 4)
            address += 4

            Array.Copy(BitConverter.GetBytes(FedInfoTable(i).Width), 0, chunk, address, 4)
            address += 4

            Dim colorBytes() As Byte = System.Text.Encoding.Default.GetBytes(FedInfoTable(i).Color)
            For L = 0 To 10
                colorBuf(L) = colorBytes(L)
            Next
            Array.Copy(colorBuf, 0, chunk, address, 11)
            address += 11

        Next

        ' FileMode.Create replaces any existing file.
        Dim data As New FileStream(fileName, FileMode.Create, FileAccess.Write)
        data.Write(chunk, 0, chunk.Length)
        data.Close()

    End Sub

End Class
