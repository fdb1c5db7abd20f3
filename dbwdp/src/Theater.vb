''' <summary>
''' Loads and saves an array of DatabaseStructs.Theater records in three on-disk forms: a packed
''' binary file, one XML file holding every theater plus a version number, and one XML file per
''' theater in its own folder. The public Load and Save methods choose the binary or XML path from
''' the ReadXML flag, turning a ".dat" file name into the matching ".xml" name, and hand the work to
''' a private reader or writer for that form. Binary fields have fixed widths: 20 chars for name,
''' NameIdx and Map and 60 for Directory. The XML readers cut text to these widths, and the binary
''' writer pads it to them. The class keeps no fields, so each call works only on its arguments and
''' the files.
''' </summary>
Public Class Theater


    ''' <summary>
    ''' Returns the table version: the ThrVer element of the XML file when ReadXML is True,
    ''' otherwise the first two bytes of the binary file. When the chosen file does not exist the
    ''' result stays 0, so that case looks the same as a stored version of 0. ReadXML is ByRef but
    ''' is only read here.
    ''' </summary>
    Public Function LoadTheaterVersion(ByVal fName As String, ByRef ReadXML As Boolean) As Int16
        Dim ver As Integer = 0
        If ReadXML = True Then
            ' Replace changes every ".dat" in the file name only, not in the folder part. A name
            ' without ".dat" is used unchanged.
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            If System.IO.File.Exists(fName) = True Then
                ver = ReadTheaterVerXml(fName)
            End If
        Else
            If System.IO.File.Exists(fName) = True Then
                ' ReadTheaterVer looks only at the 2-byte header, so the records after it are not
                ' checked.
                ver = ReadTheaterVer(fName)
            End If
        End If
        Return ver
    End Function

    ''' <summary>
    ''' Returns the theaters from the XML or binary file chosen by ReadXML, with the same .dat to
    ''' .xml renaming as LoadTheaterVersion. When the file does not exist, the caller gets the
    ''' one-element array made on the next line: a single default theater with Nothing char arrays
    ''' and zero numbers, not Nothing and not an empty array.
    ''' </summary>
    Public Function LoadTheater(ByVal fName As String, ByRef ReadXML As Boolean) As DatabaseStructs.Theater()
        Dim Theaters(0) As DatabaseStructs.Theater
        If ReadXML = True Then
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            If System.IO.File.Exists(fName) Then
                Theaters = ReadTheaterXml(fName)
            End If
        Else
            If System.IO.File.Exists(fName) Then
                Theaters = ReadTheater(fName)
            End If
        End If

        Return Theaters
    End Function

    ''' <summary>
    ''' numTheater goes only to the binary writer, which writes that many leading entries, while the
    ''' XML writer writes every entry of TheaterTable. A Nothing table returns False before any file
    ''' is touched; otherwise the writer's result is returned.
    ''' </summary>
    Public Function SavetheaterTable(ByVal TheaterTable As DatabaseStructs.Theater(), ByVal ThrVer As Int16, ByVal numTheater As Int16, ByVal fName As String, ByRef ReadXml As Boolean) As Boolean
        Dim Saved As Boolean = False
        If IsNothing(TheaterTable) = True Then Return False

        If ReadXml = True Then
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            Saved = WriteTheaterXml(TheaterTable, ThrVer, fName)
        Else
            Saved = WriteTheater(TheaterTable, ThrVer, numTheater, fName)
        End If

        Return Saved

    End Function

    ''' <summary>
    ''' Writes every theater, or only the one at index WhichThr, to
    ''' MainDir\Database\&lt;name&gt;\Theater.xml, creating the folder when needed. WhichThr = -1
    ''' means all; any other value is used directly as an index. With no declared type it returns an
    ''' Object: True, or False for a Nothing table. Two theaters with the same name share one
    ''' folder, and the later one replaces the earlier file.
    ''' </summary>
    Public Function SaveTheaterSplit(ByVal TheaterTable() As DatabaseStructs.Theater, ByVal MainDir As String, ByVal WhichThr As Int16)

        If TheaterTable Is Nothing Then Return False

        MainDir &= "\Database\"
        Dim tmpMainDir As String
        Dim FileName As String

        If WhichThr = -1 Then

            For i As Integer = 0 To TheaterTable.Length - 1

                ' Null padding from the binary form is removed rather than turned into spaces, and
                ' Trim then drops outer spaces. For example, "Korea" followed by 15 nulls gives
                ' the folder ...\Database\Korea.
                tmpMainDir = MainDir & (New String(TheaterTable(i).name))
                tmpMainDir = tmpMainDir.Replace(vbNullChar, "")
                tmpMainDir = Trim(tmpMainDir)

                If Not System.IO.Directory.Exists(tmpMainDir) Then
                    System.IO.Directory.CreateDirectory(tmpMainDir)
                End If
                If System.IO.Directory.Exists(tmpMainDir) Then
                    FileName = tmpMainDir & "\Theater.xml"
                    WriteTheaterXmlSplit(TheaterTable(i), FileName)
                End If
            Next
        Else
            ' Same folder and file rule as the loop, for the single index WhichThr; an index
            ' outside the array throws.
            tmpMainDir = MainDir & (New String(TheaterTable(WhichThr).name))
            tmpMainDir = tmpMainDir.Replace(vbNullChar, "")
            tmpMainDir = Trim(tmpMainDir)

            If Not System.IO.Directory.Exists(tmpMainDir) Then
                System.IO.Directory.CreateDirectory(tmpMainDir)
            End If
            If System.IO.Directory.Exists(tmpMainDir) Then
                FileName = tmpMainDir & "\Theater.xml"
                WriteTheaterXmlSplit(TheaterTable(WhichThr), FileName)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the whole file and takes its first two bytes as an Int16 in the machine byte order
    ''' that BitConverter.GetBytes used in WriteTheater. It returns -1 only when the file is
    ''' missing.
    ''' </summary>
    Private Function ReadTheaterVer(ByVal TheaterFile As String) As Int16
        Dim ver As Int16 = -1
        If System.IO.File.Exists(TheaterFile) = True Then
            Dim FS As New System.IO.FileStream(TheaterFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            ' A VB array is sized by its upper bound, so data holds FS.Length + 1 bytes and its
            ' last byte stays zero.
            Dim data(FS.Length) As Byte
            FS.Read(data, 0, FS.Length)
            FS.Close()
            FS.Dispose()

            ver = BitConverter.ToInt16(data, 0)
        End If
        Return ver
    End Function
    ''' <summary>
    ''' Parses the binary table: a 2-byte version, a 2-byte count, then count records of 166 bytes
    ''' each. Record fields come in the order id, base, name, NameIdx, Map, Directory, defLat,
    ''' defLong, ThrSize, height, width, north, south, west, east. Sizes and order must match
    ''' WriteTheater exactly, because offset is the only cursor. For example, the third record (t =
    ''' 2) starts at byte 4 + 2 * 166 = 336.
    ''' </summary>
    Private Function ReadTheater(ByVal TheaterFile As String) As DatabaseStructs.Theater()
        If System.IO.File.Exists(TheaterFile) = False Then Return Nothing

        Dim FS As New System.IO.FileStream(TheaterFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim data(FS.Length) As Byte
        FS.Read(data, 0, FS.Length)
        FS.Close()
        FS.Dispose()

        Dim offset As Integer = 0
        Dim Theater_ver As Int16 = BitConverter.ToInt16(data, offset) : offset += 2
        ' The count alone decides how many records are read, so bytes after the last record, such
        ' as the zero tail WriteTheater leaves, are ignored. A count of 0 gives an empty array.
        Dim Theater_num As Int16 = BitConverter.ToInt16(data, offset) : offset += 2

        Dim Theaters(Theater_num - 1) As DatabaseStructs.Theater
        For t As Integer = 0 To Theater_num - 1
            Dim th As New DatabaseStructs.Theater
            th.id = BitConverter.ToInt16(data, offset) : offset += 2
            th.base = BitConverter.ToInt16(data, offset) : offset += 2
            Array.Resize(th.name, 20)
            ' With a single-byte code page, 20 bytes decode to 20 chars with the null padding
            ' kept, so callers must strip nulls to get the text, as the XML writers and
            ' SaveTheaterSplit do.
            th.name = System.Text.Encoding.Default.GetString(data, offset, 20).ToCharArray
            offset += 20

            Array.Resize(th.NameIdx, 20)
            th.NameIdx = System.Text.Encoding.Default.GetString(data, offset, 20).ToCharArray
            offset += 20

            Array.Resize(th.Map, 20)
            th.Map = System.Text.Encoding.Default.GetString(data, offset, 20).ToCharArray
            offset += 20

            Array.Resize(th.Directory, 60)
            th.Directory = System.Text.Encoding.Default.GetString(data, offset, 60).ToCharArray
            offset += 60

            ' Coordinates and bounds are 4-byte Singles, while height and width are 8-byte
            ' Doubles; reading one with the wrong size shifts every later field.
            th.defLat = BitConverter.ToSingle(data, offset) : offset += 4
            th.defLong = BitConverter.ToSingle(data, offset) : offset += 4
            th.ThrSize = BitConverter.ToInt16(data, offset) : offset += 2
            th.height = BitConverter.ToDouble(data, offset) : offset += 8
            th.width = BitConverter.ToDouble(data, offset) : offset += 8
            th.north = BitConverter.ToSingle(data, offset) : offset += 4
            th.south = BitConverter.ToSingle(data, offset) : offset += 4
            th.west = BitConverter.ToSingle(data, offset) : offset += 4
            th.east = BitConverter.ToSingle(data, offset) : offset += 4
            Theaters(t) = th
        Next

        Return Theaters
    End Function

    ''' <summary>
    ''' Packs the whole file in memory, then writes it, replacing any existing file. Only entries 0
    ''' to numTheater - 1 are written, and the header count is numTheater itself, so numTheater must
    ''' not exceed the array length. Char fields shorter than their width are resized in place in
    ''' the caller's array, so saving changes the table passed in.
    ''' </summary>
    Private Function WriteTheater(ByVal TheaterTable As DatabaseStructs.Theater(), ByVal ThrVer As Int16, ByVal numTheater As Int16, ByVal fName As String) As Boolean

        Dim DataLen As Integer = 0

        ' The loop runs numTheater + 1 times at 166 bytes each, and data is one byte longer again.
        ' For numTheater = 3 the buffer is 665 bytes, of which 4 + 3 * 166 = 502 are filled. The
        ' rest stays zero, is written too, and is ignored by ReadTheater.
        For i As Integer = 0 To numTheater
            DataLen += 2
            DataLen += 2
            DataLen += 20
            DataLen += 20
            DataLen += 20
            DataLen += 60
            DataLen += 4
            DataLen += 4
            DataLen += 2
            DataLen += 8
            DataLen += 8
            DataLen += 4
            DataLen += 4
            DataLen += 4
            DataLen += 4
        Next

        Dim data(DataLen) As Byte
        Dim offset As Integer = 0

        ' Header: version, then count, each as 2 bytes.
        Array.Copy(BitConverter.GetBytes(ThrVer), 0, data, offset, 2) : offset += 2

        Array.Copy(BitConverter.GetBytes(numTheater), 0, data, offset, 2) : offset += 2

        For t As Integer = 0 To numTheater - 1


            Array.Copy(BitConverter.GetBytes(TheaterTable(t).id), 0, data, offset, 2) : offset += 2

            Array.Copy(BitConverter.GetBytes(TheaterTable(t).base), 0, data, offset, 2) : offset += 2


            Dim tmpName() As Byte = Nothing
            Array.Resize(tmpName, 20)
            ' Arrays read from XML are trimmed but not padded, so name, NameIdx and Map are
            ' padded with null chars to 20 here, which are written as zero bytes. The text is
            ' encoded with the system ANSI code page, as ReadTheater decodes it.
            If New String(TheaterTable(t).name).Length < 20 Then Array.Resize(TheaterTable(t).name, 20)
            ' Only the first 20 bytes are copied, so a longer name is cut. With a single-byte code
            ' page, a 12-char name gives 12 text bytes followed by 8 zero bytes.
            Dim nameBytes() As Byte = System.Text.Encoding.Default.GetBytes(TheaterTable(t).name)
            For i As Integer = 0 To 19
                tmpName(i) = nameBytes(i)
            Next
            Array.Copy(tmpName, 0, data, offset, 20) : offset += 20

            Dim NameIdx() As Byte = Nothing
            Array.Resize(NameIdx, 20)
            If New String(TheaterTable(t).NameIdx).Length < 20 Then Array.Resize(TheaterTable(t).NameIdx, 20)
            Dim idxBytes() As Byte = System.Text.Encoding.Default.GetBytes(TheaterTable(t).NameIdx)
            For i As Integer = 0 To 19
                NameIdx(i) = idxBytes(i)
            Next
            Array.Copy(NameIdx, 0, data, offset, 20) : offset += 20

            Dim M() As Byte = Nothing
            Array.Resize(M, 20)
            If New String(TheaterTable(t).Map).Length < 20 Then Array.Resize(TheaterTable(t).Map, 20)
            Dim mapBytes() As Byte = System.Text.Encoding.Default.GetBytes(TheaterTable(t).Map)
            For i As Integer = 0 To 19
                M(i) = mapBytes(i)
            Next
            Array.Copy(M, 0, data, offset, 20) : offset += 20

            Dim D() As Byte = Nothing
            Array.Resize(D, 60)
            ' New String of a null array is empty. So a null, empty or shorter Directory is
            ' padded with null chars to 60, which are written as zero bytes.
            If New String(TheaterTable(t).Directory).Length < 60 Then
                Array.Resize(TheaterTable(t).Directory, 60)
            End If
            ' Directory is 60 bytes wide, three times the other text fields, and a longer path is
            ' cut to its first 60 bytes.
            Dim dirBytes() As Byte = System.Text.Encoding.Default.GetBytes(TheaterTable(t).Directory)
            For i As Integer = 0 To 59
                D(i) = dirBytes(i)
            Next
            Array.Copy(D, 0, data, offset, 60) : offset += 60

            ' The numeric fields follow in the order and sizes ReadTheater expects, with west
            ' written before east.
            Array.Copy(BitConverter.GetBytes(TheaterTable(t).defLat), 0, data, offset, 4) : offset += 4

            Array.Copy(BitConverter.GetBytes(TheaterTable(t).defLong), 0, data, offset, 4) : offset += 4

            Array.Copy(BitConverter.GetBytes(TheaterTable(t).ThrSize), 0, data, offset, 2) : offset += 2

            Array.Copy(BitConverter.GetBytes(TheaterTable(t).height), 0, data, offset, 8) : offset += 8

            Array.Copy(BitConverter.GetBytes(TheaterTable(t).width), 0, data, offset, 8) : offset += 8

            Array.Copy(BitConverter.GetBytes(TheaterTable(t).north), 0, data, offset, 4) : offset += 4
            Array.Copy(BitConverter.GetBytes(TheaterTable(t).south), 0, data, offset, 4) : offset += 4
            Array.Copy(BitConverter.GetBytes(TheaterTable(t).west), 0, data, offset, 4) : offset += 4
            Array.Copy(BitConverter.GetBytes(TheaterTable(t).east), 0, data, offset, 4) : offset += 4

        Next

        ' The file is created only after the buffer is complete, so an exception while packing
        ' leaves an existing file as it was.
        Dim FS As New System.IO.FileStream(fName, IO.FileMode.Create, IO.FileAccess.Write)
        FS.Write(data, 0, data.Length)
        FS.Close()
        FS.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Scans every element and returns the number in the last ThrVer element found, or 0 when none
    ''' holds a number. A missing file returns False, which becomes 0 in the Integer result.
    ''' </summary>
    Private Function ReadTheaterVerXml(ByVal TheaterFile As String) As Integer
        If System.IO.File.Exists(TheaterFile) = False Then Return False

        Dim ver As New Integer
        Using xmlR As System.Xml.XmlReader = System.Xml.XmlReader.Create(TheaterFile)
            Dim Value As String
            Do While (xmlR.Read())
                If (xmlR.IsStartElement()) Then
                    If xmlR.Name = "Theaters" Then
                    End If
                End If
                If xmlR.NodeType = Xml.XmlNodeType.Element Then
                    Dim name As String = xmlR.Name
                    ' Each element's value is taken from the node right after it. The files
                    ' WriteTheaterXml writes are indented, so after a container element such as
                    ' Main that node is whitespace, which is blanked or matches no field name.
                    xmlR.Read()
                    Value = If(String.IsNullOrEmpty(xmlR.Value) OrElse xmlR.Value.Contains(Environment.NewLine), "", xmlR.Value)
                    If name = "ThrVer" AndAlso IsNumeric(Value) Then ver = CInt(Value)
                End If
            Loop
        End Using

        Return ver
    End Function
    ''' <summary>
    ''' Rebuilds the array from a file written by WriteTheaterXml. Each Theater start element
    ''' appends one default entry, and the field elements after it fill that entry through index i -
    ''' 1 until the next Theater. Entries keep file order, and a file with no Theater elements gives
    ''' an empty array.
    ''' </summary>
    Private Function ReadTheaterXml(ByVal TheaterFile As String) As DatabaseStructs.Theater()

        If System.IO.File.Exists(TheaterFile) = False Then Return Nothing

        Dim theaters(-1) As DatabaseStructs.Theater

        Dim Value As String
        Dim i As Integer
        Dim ni As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat()

        Using xmlR As System.Xml.XmlReader = System.Xml.XmlReader.Create(TheaterFile)
            Do While (xmlR.Read())
                If (xmlR.IsStartElement()) Then
                    If xmlR.Name = "Theaters" Then
                    ElseIf xmlR.Name = "Theater" Then
                        Dim num As Integer = CInt(xmlR("Num"))
                        i += 1
                        ' Array.Resize keeps the entries read so far and adds one default entry at
                        ' the end, so i is both the count and one past the entry being filled.
                        Array.Resize(theaters, i)
                    End If
                End If
                If xmlR.NodeType = Xml.XmlNodeType.Element Then
                    Dim name As String = xmlR.Name
                    xmlR.Read()
                    Value = If(String.IsNullOrEmpty(xmlR.Value) OrElse xmlR.Value.Contains(Environment.NewLine), "", xmlR.Value)

                    If name = "Id" AndAlso IsNumeric(Value) Then theaters(i - 1).id = CShort(Value)
                    If name = "Base" AndAlso IsNumeric(Value) Then theaters(i - 1).base = CShort(Value)
                    If name = "Name" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        ' For example, a 25-char name keeps chars 1 to 20, and a 5-char name gives
                        ' a 5-element array. A blank element, written as a single space, trims to
                        ' an empty array.
                        If tmpStr.Length <= 20 Then
                            theaters(i - 1).name = tmpStr.ToCharArray
                        Else
                            theaters(i - 1).name = Mid(tmpStr, 1, 20).ToCharArray
                        End If
                    End If
                    If name = "NameIdx" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        If tmpStr.Length <= 20 Then
                            theaters(i - 1).NameIdx = tmpStr.ToCharArray
                        Else
                            theaters(i - 1).NameIdx = Mid(tmpStr, 1, 20).ToCharArray
                        End If
                    End If
                    If name = "Map" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        If tmpStr.Length <= 20 Then
                            theaters(i - 1).Map = tmpStr.ToCharArray
                        Else
                            theaters(i - 1).Map = Mid(tmpStr, 1, 20).ToCharArray
                        End If
                    End If
                    ' The Location element fills Directory, cut to 60 chars.
                    If name = "Location" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        If tmpStr.Length <= 60 Then
                            theaters(i - 1).Directory = tmpStr.ToCharArray
                        Else
                            theaters(i - 1).Directory = Mid(tmpStr, 1, 60).ToCharArray
                        End If
                    End If
                    ' TryParse leaves 0 in the field when the text is not an en-US number, such as
                    ' "12,5", so bad input reads as 0 without an error.
                    If name = "DefLat" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).defLat)
                    If name = "DefLong" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).defLong)
                    ' The integer fields are set only when IsNumeric accepts the text; CShort then
                    ' converts it, and a value outside the Int16 range throws.
                    If name = "ThrSize" AndAlso IsNumeric(Value) Then theaters(i - 1).ThrSize = CShort(Value)
                    ' Height and Width are carried by this format and the binary one, but not by
                    ' the per-theater files.
                    If name = "Height" Then Double.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).height)
                    If name = "Width" Then Double.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).width)
                    If name = "North" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).north)
                    If name = "South" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).south)
                    If name = "East" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).east)
                    If name = "West" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theaters(i - 1).west)
                End If

            Loop
        End Using
        Return theaters
    End Function
    ''' <summary>
    ''' Writes the whole table to one indented XML file: a Theaters root holding a Main element with
    ''' ThrVer, then one Theater element per array entry, with a Num attribute equal to its index.
    ''' Any existing file is deleted first, so nothing of an older file remains. With no declared
    ''' type it returns an Object: True after writing, or False for a Nothing table.
    ''' </summary>
    Private Function WriteTheaterXml(ByVal TheaterTable As DatabaseStructs.Theater(), ByVal ThrVer As Int16, ByVal fName As String)
        If TheaterTable Is Nothing Then Return False

        If System.IO.File.Exists(fName) Then
            System.IO.File.Delete(fName)
        End If

        If (Not System.IO.File.Exists(fName)) Then
            Dim name As String
            Dim NameIdx As String
            Dim Map As String
            Dim Directory As String

            Dim Settings As New System.Xml.XmlWriterSettings
            Settings.Indent = True
            Settings.IndentChars = "    "

            Dim xmlW As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(fName, Settings)

            xmlW.WriteStartDocument()

            xmlW.WriteStartElement("Theaters")

            xmlW.WriteStartElement("Main")
            xmlW.WriteElementString("ThrVer", ThrVer.ToString)
            xmlW.WriteEndElement()

            Dim ni As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
            For i As Integer = 0 To TheaterTable.Length - 1

                ' Nulls become spaces and are trimmed away, so a binary field of "Korea" plus 15
                ' nulls is written as "Korea". An empty result is written as one space, which the
                ' readers trim back to an empty array.
                name = New String(TheaterTable(i).name)
                name = name.Replace(vbNullChar, " ")
                name = Trim(name)
                If name = Nothing Then name = " "

                NameIdx = New String(TheaterTable(i).NameIdx)
                NameIdx = NameIdx.Replace(vbNullChar, " ")
                NameIdx = Trim(NameIdx)
                If NameIdx = Nothing Then NameIdx = " "

                Map = New String(TheaterTable(i).Map)
                Map = Map.Replace(vbNullChar, " ")
                Map = Trim(Map)
                If Map = Nothing Then Map = " "

                Directory = New String(TheaterTable(i).Directory)
                Directory = Directory.Replace(vbNullChar, " ")
                Directory = Trim(Directory)
                If Directory = Nothing Then Directory = " "

                xmlW.WriteStartElement("Theater")
                xmlW.WriteAttributeString("Num", CStr(i))


                xmlW.WriteElementString("Id", TheaterTable(i).id.ToString)
                xmlW.WriteElementString("Base", TheaterTable(i).base.ToString)
                xmlW.WriteElementString("Name", name)

                xmlW.WriteElementString("NameIdx", NameIdx)
                xmlW.WriteElementString("Map", Map)
                ' Directory is stored under the element name Location here, while the per-theater
                ' files use Directory; each reader matches its own writer.
                xmlW.WriteElementString("Location", Directory)

                ' Numbers are written in the en-US format of ni, with a point as the decimal
                ' separator, and the readers parse them in the same format, so a file reads back
                ' the same under any culture.
                xmlW.WriteElementString("DefLat", TheaterTable(i).defLat.ToString(ni))
                xmlW.WriteElementString("DefLong", TheaterTable(i).defLong.ToString(ni))
                xmlW.WriteElementString("ThrSize", TheaterTable(i).ThrSize.ToString)

                xmlW.WriteElementString("Height", TheaterTable(i).height.ToString(ni))
                xmlW.WriteElementString("Width", TheaterTable(i).width.ToString(ni))

                xmlW.WriteElementString("North", TheaterTable(i).north.ToString(ni))
                xmlW.WriteElementString("South", TheaterTable(i).south.ToString(ni))
                xmlW.WriteElementString("East", TheaterTable(i).east.ToString(ni))
                xmlW.WriteElementString("West", TheaterTable(i).west.ToString(ni))

                xmlW.WriteEndElement()
            Next i

            ' WriteEndDocument closes the still-open Theaters element, and Close flushes the file
            ' before it is reopened for appending.
            xmlW.WriteEndDocument()
            xmlW.Close()
            xmlW = Nothing

            ' A final line break is appended after the writer has closed, so the file ends with a
            ' newline.
            Using sw As IO.StreamWriter = IO.File.AppendText(fName)
                sw.WriteLine("")
            End Using
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads one theater from a Theater.xml written by WriteTheaterXmlSplit. Elements are matched
    ''' by name only, so their order does not matter and a repeated element overwrites the earlier
    ''' value. Map, height and width are never set and keep their defaults. The file must exist,
    ''' since XmlReader.Create opens it without a prior check.
    ''' </summary>
    Public Function ReadTheaterXmlSplit(ByVal fName As String) As DatabaseStructs.Theater
        Dim theater As New DatabaseStructs.Theater
        Dim Value As String
        Dim ni As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
        Using xmlR As System.Xml.XmlReader = System.Xml.XmlReader.Create(fName)
            Do While (xmlR.Read())

                If xmlR.NodeType = Xml.XmlNodeType.Element Then
                    Dim name As String = xmlR.Name
                    xmlR.Read()
                    Value = If(String.IsNullOrEmpty(xmlR.Value) OrElse xmlR.Value.Contains(Environment.NewLine), "", xmlR.Value)

                    If name = "Id" AndAlso IsNumeric(Value) Then theater.id = CShort(Value)
                    If name = "Base" AndAlso IsNumeric(Value) Then theater.base = CShort(Value)
                    If name = "Name" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        If tmpStr.Length <= 20 Then
                            theater.name = tmpStr.ToCharArray
                        Else
                            theater.name = Mid(tmpStr, 1, 20).ToCharArray
                        End If
                    End If
                    If name = "NameIdx" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        If tmpStr.Length <= 20 Then
                            theater.NameIdx = tmpStr.ToCharArray
                        Else
                            theater.NameIdx = Mid(tmpStr, 1, 20).ToCharArray
                        End If
                    End If
                    If name = "Directory" Then
                        Dim tmpStr As String
                        tmpStr = Trim(Value)
                        If tmpStr.Length <= 60 Then
                            theater.Directory = tmpStr.ToCharArray
                        Else
                            theater.Directory = Mid(tmpStr, 1, 60).ToCharArray
                        End If
                    End If
                    If name = "DefLat" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theater.defLat)
                    If name = "DefLong" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theater.defLong)
                    ' Size is read from ThrSizeKm, the tag WriteTheaterXmlSplit writes, not from
                    ' ThrSize.
                    If name = "ThrSizeKm" AndAlso IsNumeric(Value) Then theater.ThrSize = CShort(Value)
                    If name = "North" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theater.north)
                    If name = "South" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theater.south)
                    If name = "East" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theater.east)
                    If name = "West" Then Single.TryParse(Value, Globalization.NumberStyles.Float, ni, theater.west)
                End If
            Loop
        End Using
        Return theater
    End Function
    ''' <summary>
    ''' Writes one theater as a Theater root element with no version and no Num attribute, deleting
    ''' any existing file first. Map, height and width are not written, so after a round trip
    ''' through ReadTheaterXmlSplit they come back as Nothing and 0.
    ''' </summary>
    Private Sub WriteTheaterXmlSplit(ByVal TheaterTable As DatabaseStructs.Theater, ByVal fName As String)

        If System.IO.File.Exists(fName) Then
            System.IO.File.Delete(fName)
        End If

        If (Not System.IO.File.Exists(fName)) Then
            Dim name As String
            Dim NameIdx As String
            Dim Directory As String

            Dim Settings As New System.Xml.XmlWriterSettings
            Settings.Indent = True
            Settings.IndentChars = "    "

            Dim xmlW As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(fName, Settings)

            xmlW.WriteStartDocument()

            Dim ni As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat()

            ' Same null-to-space, trim and single-space rule as WriteTheaterXml, so text padded in
            ' the binary form is written without its padding.
            name = New String(TheaterTable.name)
            name = name.Replace(vbNullChar, " ")
            name = Trim(name)
            If name = Nothing Then name = " "

            NameIdx = New String(TheaterTable.NameIdx)
            NameIdx = NameIdx.Replace(vbNullChar, " ")
            NameIdx = Trim(NameIdx)
            If NameIdx = Nothing Then NameIdx = " "

            Directory = New String(TheaterTable.Directory)
            Directory = Directory.Replace(vbNullChar, " ")
            Directory = Trim(Directory)
            If Directory = Nothing Then Directory = " "

            xmlW.WriteStartElement("Theater")

            xmlW.WriteElementString("Id", TheaterTable.id.ToString)
            xmlW.WriteElementString("Base", TheaterTable.base.ToString)
            xmlW.WriteElementString("Name", name)

            xmlW.WriteElementString("NameIdx", NameIdx)
            xmlW.WriteElementString("Directory", Directory)

            xmlW.WriteElementString("DefLat", TheaterTable.defLat.ToString(ni))
            xmlW.WriteElementString("DefLong", TheaterTable.defLong.ToString(ni))
            xmlW.WriteElementString("ThrSizeKm", TheaterTable.ThrSize.ToString)

            xmlW.WriteElementString("North", TheaterTable.north.ToString(ni))
            xmlW.WriteElementString("South", TheaterTable.south.ToString(ni))
            xmlW.WriteElementString("East", TheaterTable.east.ToString(ni))
            xmlW.WriteElementString("West", TheaterTable.west.ToString(ni))

            xmlW.WriteEndElement()

            xmlW.WriteEndDocument()
            xmlW.Close()

            ' As in WriteTheaterXml, a line break is appended once the writer has closed the file.
            Using sw As IO.StreamWriter = IO.File.AppendText(fName)
                sw.WriteLine("")
            End Using
        End If

    End Sub
End Class
