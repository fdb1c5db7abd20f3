' Loads and saves airport tables as arrays of DatabaseStructs.Airport records, either as a
' fixed-width binary .dat file or as an indented XML file with one Airport element per record.
' LoadAirport and SaveAirportTable choose the format from the ReadXML flag. For XML they change
' the .dat file name to .xml, then pass the work to the private readers and writers.
' SaveAirportSplit writes only one theater's airports to Database\<theater name>\Airports.xml,
' with airport and country ids renumbered, and ReadAirportXmlSplit reads such a file back,
' including a parking chart per runway. Each reader follows the field order, text widths and en-US
' Single format of its matching writer, so the two must change together.
Imports System.Text

Public Class Airport
    ''' <summary>
    ''' Returns the table read from fName in the chosen format. When the file does not exist, the
    ''' result is the one-element array created below, holding a single default Airport, not an
    ''' empty array or Nothing. ReadXML is passed ByRef but is only read here.
    ''' </summary>
    Public Function LoadAirport(ByVal fName As String, ByRef ReadXML As Boolean) As DatabaseStructs.Airport()
        ' New Airport(0) {} has upper bound 0, so it holds one default record; this is what
        ' callers get when no file is found.
        Dim Airports() As DatabaseStructs.Airport = New DatabaseStructs.Airport(0) {}
        If ReadXML = True Then
            ' Replace changes every ".dat" in the file name only, not in the folder part.
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            If IO.File.Exists(fName) Then
                Airports = ReadAirportXml(fName)
            End If
            Return Airports
        Else
            If IO.File.Exists(fName) Then
                Airports = ReadAirport(fName)
            End If
            Return Airports
        End If


    End Function

    ''' <summary>
    ''' Writes the table in the chosen format and returns the writer's result, or returns False at
    ''' once for a Nothing table. numAirport is used only by the binary writer, which writes that
    ''' many leading records; the XML writer writes every element of the array.
    ''' </summary>
    Public Function SaveAirportTable(ByVal AirportTable() As DatabaseStructs.Airport, ByVal numAirport As Short, ByVal fName As String, ByRef ReadXml As Boolean) As Boolean
        Dim Result As Boolean = False
        If IsNothing(AirportTable) = True Then Return False
        If ReadXml = True Then
            ' The same renaming as in LoadAirport, so a save and a later load with the same .dat
            ' name meet at the same .xml file.
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            Result = WriteAirportXml(AirportTable, fName)
        Else
            Result = WriteAirport(AirportTable, numAirport, fName)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Writes the airports of the theater whose id equals TheaterId to
    ''' ProgramDir\Database\&lt;theater name&gt;\Airports.xml. It returns False when the table is
    ''' Nothing or no theater has that id, and True otherwise; the result of WriteAirportXmlSplit is
    ''' not passed on. The return type is left undeclared, so the Boolean comes back as Object.
    ''' </summary>
    Public Function SaveAirportSplit(ByVal AirportTable() As DatabaseStructs.Airport, ByVal CountryTable() As DatabaseStructs.Country, ByVal TheaterTable() As DatabaseStructs.Theater, ByVal ProgramDir As String, ByVal TheaterId As Integer)
        Dim TheaterPosition As Integer = -1
        If AirportTable Is Nothing Then Return False
        ' ProgramDir is expected without a trailing backslash, since the folder part is appended
        ' with explicit backslashes: C:\Prog becomes C:\Prog\Database\.
        ProgramDir = ProgramDir & "\Database\"
        ' Linear search for the first theater with a matching id; TheaterPosition stays -1 when
        ' none matches, which leads to the Return False branch.
        For i = 0 To TheaterTable.Length - 1
            If TheaterTable(i).id = TheaterId Then
                TheaterPosition = i
                Exit For
            End If
        Next
        If TheaterPosition >= 0 And TheaterPosition < TheaterTable.Length Then
            Dim TheaterName As String = Trim(New String(TheaterTable(TheaterPosition).name)) 'created theatername
            Dim XmlDir As String = ProgramDir & TheaterName 'theater-directory
            XmlDir = ProgramDir & New String(TheaterTable(TheaterPosition).name) 'theater-directory
            ' The theater name is a fixed-width Char array padded with Chr(0); removing the zeros
            ' and trimming spaces gives a usable folder name, e.g. "Alpha" followed by zeros
            ' becomes ...\Database\Alpha.
            XmlDir = XmlDir.Replace(Chr(0), "")
            XmlDir = Trim(XmlDir)
            ' CreateDirectory also builds any missing parent folder, including Database itself.
            If IO.Directory.Exists(XmlDir) = False Then IO.Directory.CreateDirectory(XmlDir)
            If IO.Directory.Exists(XmlDir) = True Then
                Dim fName As String = XmlDir & "\Airports.xml"
                ' WriteAirportXmlSplit replaces any Airports.xml already in this folder.
                WriteAirportXmlSplit(AirportTable, CountryTable, fName, TheaterId, TheaterName)
            End If
        Else
            Return False
        End If

        Return True
    End Function



    '################################ INTERNAL #############################################

    Private Function ReadAirport(ByVal AirportFile As String) As DatabaseStructs.Airport()

        ' Parses the binary table: a 2-byte record count, then that many 247-byte records in the
        ' field order below. Numbers are in BitConverter's byte order and text fields in the
        ' system ANSI code page. Returns Nothing for a missing file.
        If IO.File.Exists(AirportFile) = False Then Return Nothing

        Dim fReader As New IO.FileStream(AirportFile, IO.FileMode.Open, IO.FileAccess.Read)
        ' The size given is the upper index, so the buffer has Length + 1 bytes; only Length are
        ' filled and the extra one stays zero.
        Dim fBuffer As Byte() = New Byte(fReader.Length) {}
        fReader.Read(fBuffer, 0, fReader.Length)
        fReader.Close()
        fReader.Dispose()

        Dim Pos As Integer = 0

        ' A count of zero gives Airports(-1), an empty array, and the loop below does not run.
        Dim numAirport As Short = BitConverter.ToInt16(fBuffer, Pos)
        Pos += 2

        Dim Airports(numAirport - 1) As DatabaseStructs.Airport

        For i As Integer = 0 To numAirport - 1

            ' Pos advances by each field's byte width. These widths must match WriteAirport field
            ' for field, or every later field in the file would be read from shifted bytes.
            With Airports(i)
                .id = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                .countryId = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                ReDim Preserve .name(39)
                ' Encoding.Default decodes the 40 bytes into the fixed-width name, keeping any
                ' Chr(0) padding that WriteAirport stored; WriteAirportXml later turns that
                ' padding into trimmed text.
                .name = Encoding.Default.GetString(fBuffer, Pos, 40) : Pos += 40
                .campId = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                .objType = Buffer.GetByte(fBuffer, Pos) : Pos += 1
                .type = Buffer.GetByte(fBuffer, Pos) : Pos += 1
                .x = BitConverter.ToSingle(fBuffer, Pos) : Pos += 4
                .y = BitConverter.ToSingle(fBuffer, Pos) : Pos += 4
                .z = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                .uhf = BitConverter.ToInt32(fBuffer, Pos) : Pos += 4
                .vhf = BitConverter.ToInt32(fBuffer, Pos) : Pos += 4
                .tcnChnl = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                ReDim Preserve .tcnBand(0)
                .tcnBand = Encoding.Default.GetString(fBuffer, Pos, 1) : Pos += 1
                .tcnCallsign = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                .tcnRange = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                .tcnType = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                ReDim Preserve .layout(39)
                .layout = Encoding.Default.GetString(fBuffer, Pos, 40) : Pos += 40

                ' Every record holds exactly four runway slots of 31 bytes each (3 for nr, 4 x 4
                ' for the coordinates, 4 for ilsFreq, 4 x 2 for the shorts), 124 bytes in all,
                ' matching the 4 * 31 in WriteAirport.
                ReDim Preserve .runway(3)
                For j = 0 To 3
                    .runway(j).nr = Encoding.Default.GetString(fBuffer, Pos, 3) : Pos += 3
                    .runway(j).thresholdX = BitConverter.ToSingle(fBuffer, Pos) : Pos += 4
                    .runway(j).thresholdY = BitConverter.ToSingle(fBuffer, Pos) : Pos += 4
                    .runway(j).centerX = BitConverter.ToSingle(fBuffer, Pos) : Pos += 4
                    .runway(j).centerY = BitConverter.ToSingle(fBuffer, Pos) : Pos += 4
                    .runway(j).ilsFreq = BitConverter.ToInt32(fBuffer, Pos) : Pos += 4
                    .runway(j).coarse = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                    .runway(j).toda = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                    .runway(j).lda = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2
                    .runway(j).width = BitConverter.ToInt16(fBuffer, Pos) : Pos += 2

                    ' A coordinate pair counts as present only when both values are nonzero; e.g.
                    ' thresholdX = 1520.5 with thresholdY = 0 gives ThresholdInDb = False. These
                    ' flags are derived here and are not stored in the file.
                    If .runway(j).thresholdX = 0 Or .runway(j).thresholdY = 0 Then
                        .runway(j).ThresholdInDb = False
                    Else
                        .runway(j).ThresholdInDb = True
                    End If

                    If .runway(j).centerX = 0 Or .runway(j).centerY = 0 Then
                        .runway(j).CenterInDb = False
                    Else
                        .runway(j).CenterInDb = True
                    End If

                Next
                ' TL is a single raw byte, taken directly from the buffer without BitConverter.
                .TL = fBuffer(Pos) : Pos += 1

                ReDim Preserve .Icao(3)
                ' Icao and Iata have fixed widths of 4 and 3 characters; shorter codes come back
                ' with the Chr(0) padding that WriteAirport stored.
                .Icao = Encoding.Default.GetString(fBuffer, Pos, 4) : Pos += 4

                ReDim Preserve .Iata(2)
                .Iata = Encoding.Default.GetString(fBuffer, Pos, 3) : Pos += 3

            End With
        Next

        Return Airports
    End Function

    ''' <summary>
    ''' Serializes the first numAirport records of AirportTable into the layout ReadAirport parses
    ''' and overwrites fName with it. It returns False without writing when numAirport is 0, and
    ''' True after the write. The ReDim Preserve calls below resize the name, layout, Icao and Iata
    ''' arrays of the records in the caller's array itself.
    ''' </summary>
    Private Function WriteAirport(ByVal AirportTable() As DatabaseStructs.Airport, ByVal numAirport As Int16, ByVal fName As String) As Boolean


        Dim blen As Integer = 0


        ' Each record adds 247 bytes: the fixed fields, the 40-byte name and layout, four 31-byte
        ' runways, TL, Icao and Iata. For 10 airports blen ends at 2470, and 2472 after the count
        ' header is added below.
        For i As Integer = 0 To numAirport - 1
            blen += 2 'id
            blen += 2 'countryid
            blen += 40 'name
            blen += 2 'campid
            blen += 1 'objType
            blen += 1 'type
            blen += 4
            blen += 4
            blen += 2
            blen += 4
            blen += 4
            blen += 2
            blen += 1
            blen += 2
            blen += 2
            blen += 2
            blen += 40 'layout
            blen += 4 * 31
            blen += 1 'TL
            blen += 4 'Icao
            blen += 3 'Iata
        Next

        Try
            ' The division only serves as a check. With numAirport = 0, blen is 0, and 0 / 0 is
            ' NaN under VB's floating-point division. Converting NaN to Long throws, so an empty
            ' table returns False and no file is written.
            Dim length As Long = blen / numAirport
        Catch ex As Exception
            Return False
        End Try
        blen += 2

        ' Dim bytes(blen) sets the upper index, so the array is blen + 1 long and the file gets
        ' one trailing zero byte after the last record; ReadAirport stops after the counted
        ' records and never reaches it.
        Dim bytes(blen) As Byte
        Dim Pos As Integer = 0
        ' The header is the 2-byte Int16 count, so at most 32767 records fit in one file.
        Array.Copy(BitConverter.GetBytes(numAirport), 0, bytes, 0, 2)
        Pos += 2
        ' These scratch buffers are reused for every record; each is at least as long as its
        ' field, and only the field width is copied into bytes.
        Dim nameBuf = New Byte(40) {}
        Dim tcnBandBuf(1) As Byte
        Dim layoutBuf = New Byte(40) {}
        Dim rwyNrBuf = New Byte(3) {}
        Dim icaoBuf = New Byte(3) {}
        Dim iataBuf = New Byte(2) {}

        For i As Integer = 0 To numAirport - 1

            Array.Copy(BitConverter.GetBytes(AirportTable(i).id), 0, bytes, Pos, 2)
            Pos += 2
            Array.Copy(BitConverter.GetBytes(AirportTable(i).countryId), 0, bytes, Pos, 2)
            Pos += 2
            ' ReDim Preserve pads a shorter name or layout, as read from the XML file, with Chr(0)
            ' to 40 chars. Both are encoded with the system ANSI code page, as ReadAirport decodes
            ' them.
            ReDim Preserve AirportTable(i).name(39)
            ' GetBytes on the 40 padded characters yields one byte per character in a single-byte
            ' code page; the loop copies exactly the first 40.
            Dim nameBytes() As Byte = Encoding.Default.GetBytes(AirportTable(i).name)
            For j As Integer = 0 To 39
                nameBuf(j) = nameBytes(j)
            Next

            Array.Copy(nameBuf, 0, bytes, Pos, 40)

            Pos += 40
            Array.Copy(BitConverter.GetBytes(AirportTable(i).campId), 0, bytes, Pos, 2)
            Pos += 2
            ' CShort gives 2 bytes and only the first is copied, which is the low byte in the
            ' little-endian order BitConverter uses on common machines; e.g. objType 300 is stored
            ' as 44.
            Array.Copy(BitConverter.GetBytes(CShort(AirportTable(i).objType)), 0, bytes, Pos, 1)
            Pos += 1

            Array.Copy(BitConverter.GetBytes(CShort(AirportTable(i).type)), 0, bytes, Pos, 1)
            Pos += 1
            Array.Copy(BitConverter.GetBytes(AirportTable(i).x), 0, bytes, Pos, 4)
            Pos += 4
            Array.Copy(BitConverter.GetBytes(AirportTable(i).y), 0, bytes, Pos, 4)
            Pos += 4
            Array.Copy(BitConverter.GetBytes(AirportTable(i).z), 0, bytes, Pos, 2)
            Pos += 2
            Array.Copy(BitConverter.GetBytes(AirportTable(i).uhf), 0, bytes, Pos, 4)
            Pos += 4
            Array.Copy(BitConverter.GetBytes(AirportTable(i).vhf), 0, bytes, Pos, 4)
            Pos += 4
            Array.Copy(BitConverter.GetBytes(AirportTable(i).tcnChnl), 0, bytes, Pos, 2)
            Pos += 2
            ' tcnBand is written as its character code. When the array is Nothing or empty, as
            ' after an empty tcnBand element in XML, the index throws and the byte 89, the code of
            ' "Y", is stored instead, the same default WriteAirportXml writes.
            Try
                tcnBandBuf(0) = AscW(AirportTable(i).tcnBand(0))
            Catch ex As Exception
                tcnBandBuf(0) = 89
            End Try
            Array.Copy(tcnBandBuf, 0, bytes, Pos, 1)
            Pos += 1
            Array.Copy(BitConverter.GetBytes(AirportTable(i).tcnCallsign), 0, bytes, Pos, 2)
            Pos += 2
            Array.Copy(BitConverter.GetBytes(AirportTable(i).tcnRange), 0, bytes, Pos, 2)
            Pos += 2
            Array.Copy(BitConverter.GetBytes(AirportTable(i).tcnType), 0, bytes, Pos, 2)
            Pos += 2
            ReDim Preserve AirportTable(i).layout(39)
            Dim layoutBytes() As Byte = Encoding.Default.GetBytes(AirportTable(i).layout)
            For j As Integer = 0 To 39
                layoutBuf(j) = layoutBytes(j)
            Next

            Array.Copy(layoutBuf, 0, bytes, Pos, 40)
            Pos += 40

            ' Exactly four runways are written, each nr as three character codes, so every record
            ' needs four runway entries whose nr has at least three characters; ReadAirport and
            ' ReadAirportXml both produce records that meet this.
            For j As Integer = 0 To 3
                For k As Integer = 0 To 2
                    rwyNrBuf(k) = AscW(AirportTable(i).runway(j).nr(k))
                Next
                Array.Copy(rwyNrBuf, 0, bytes, Pos, 3)
                Pos += 3
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).thresholdX), 0, bytes, Pos, 4)
                Pos += 4
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).thresholdY), 0, bytes, Pos, 4)
                Pos += 4
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).centerX), 0, bytes, Pos, 4)
                Pos += 4
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).centerY), 0, bytes, Pos, 4)
                Pos += 4
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).ilsFreq), 0, bytes, Pos, 4)
                Pos += 4
                ' CShort fixes the written course at 2 bytes, whatever numeric type the field
                ' holds; a fractional value is rounded to a whole number.
                Array.Copy(BitConverter.GetBytes(CShort(AirportTable(i).runway(j).coarse)), 0, bytes, Pos, 2)
                Pos += 2
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).toda), 0, bytes, Pos, 2)
                Pos += 2
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).lda), 0, bytes, Pos, 2)
                Pos += 2
                Array.Copy(BitConverter.GetBytes(AirportTable(i).runway(j).width), 0, bytes, Pos, 2)
                Pos += 2
            Next
            ' TL uses the same first-of-two-bytes copy as objType, so only its low byte reaches
            ' the file.
            Array.Copy(BitConverter.GetBytes(CShort(AirportTable(i).TL)), 0, bytes, Pos, 1)
            Pos += 1
            ' Padding Icao and Iata with Chr(0) to 4 and 3 characters gives the loops below a full
            ' width for every record; e.g. Iata "AB" is stored as the bytes 65, 66, 0.
            ReDim Preserve AirportTable(i).Icao(3)
            For j As Integer = 0 To 3
                icaoBuf(j) = AscW(AirportTable(i).Icao(j))
            Next
            Array.Copy(icaoBuf, 0, bytes, Pos, 4)
            Pos += 4

            ReDim Preserve AirportTable(i).Iata(2)
            For j As Integer = 0 To 2
                iataBuf(j) = AscW(AirportTable(i).Iata(j))
            Next
            Array.Copy(iataBuf, 0, bytes, Pos, 3)
            Pos += 3
        Next
        ' FileMode.Create replaces any existing file with the new bytes.
        Dim fWriter As New IO.FileStream(fName, IO.FileMode.Create, IO.FileAccess.Write)
        fWriter.Write(bytes, 0, bytes.Length)
        fWriter.Close()
        fWriter.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Builds the table from an XML file in the form WriteAirportXml writes, growing the array by
    ''' one record for each Airport element. Each element's text is matched by name to a field of
    ''' the most recently opened Airport, so field order within an Airport does not matter, but
    ''' every field element must follow an Airport start tag. Whole-number fields with non-numeric
    ''' text are skipped, and Single fields that fail to parse become 0.
    ''' </summary>
    Private Function ReadAirportXml(ByVal AirportFile As String) As DatabaseStructs.Airport()

        If IO.File.Exists(AirportFile) = False Then Return Nothing

        Dim index As Integer
        ' Starts with zero elements (upper bound -1), so a file without Airport elements yields an
        ' empty array rather than Nothing.
        Dim Airports() As DatabaseStructs.Airport = New DatabaseStructs.Airport(-1) {}
        Dim numformat As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat


        Using xReader As Xml.XmlReader = Xml.XmlReader.Create(AirportFile)

            While xReader.Read()

                If xReader.IsStartElement = True Then
                    If xReader.Name <> "Airports" Then
                        If xReader.Name = "Airport" Then
                            Dim Num As Integer = xReader("Num")
                            ' index counts the Airport elements seen so far, so the current record
                            ' is always Airports(index - 1); each new record also gets four runway
                            ' slots ready for the Rwy_0 to Rwy_3 elements.
                            index += 1
                            ReDim Preserve Airports(index - 1)
                            ReDim Preserve Airports(index - 1).runway(3)
                        End If
                    End If
                End If


                If xReader.NodeType = Xml.XmlNodeType.Element Then
                    Dim Element As String = xReader.Name
                    ' After noting the element name, the reader steps onto its content. A text
                    ' node supplies the value; for a container such as Airport, the next node is
                    ' indentation whitespace, whose newline makes the value empty, so no field is
                    ' set.
                    xReader.Read()
                    Dim Value As String = If(String.IsNullOrEmpty(xReader.Value) OrElse xReader.Value.Contains(Environment.NewLine), "", xReader.Value)

                    ' Whole numbers are converted from the string with the current culture. The
                    ' Single fields are parsed in the en-US format of numformat, in which the
                    ' writers format them, so they read back the same under any culture.
                    If Element = "Id" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).id = Value
                    End If

                    If Element = "CountryId" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).countryId = Value
                    End If

                    ' Text fields are trimmed and cut to their fixed width: a 45-character name
                    ' keeps its first 40, and WriteAirport later pads a shorter name with Chr(0).
                    If Element = "Name" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 40 Then
                            Airports(index - 1).name = nName
                        Else
                            Airports(index - 1).name = Mid(nName, 1, 40)
                        End If
                    End If

                    If Element = "CampId" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).campId = Value
                    End If

                    If Element = "objType" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).objType = Value
                    End If

                    If Element = "type" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).type = Value
                    End If

                    If Element = "x" Then
                        ' TryParse writes straight into the field with the en-US format; text that
                        ' fails to parse sets the field to 0.
                        Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).x)
                    End If

                    If Element = "y" Then
                        Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).y)
                    End If

                    If Element = "z" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).z = Value
                    End If

                    If Element = "uhf" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).uhf = Value
                    End If

                    If Element = "vhf" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).vhf = Value
                    End If

                    If Element = "tcnChnl" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnChnl = Value
                    End If

                    ' An empty or whitespace-only band is stored as an empty string, for which
                    ' WriteAirport writes "Y".
                    If Element = "tcnBand" Then
                        Dim tBand As String = Trim(Value)
                        If tBand.Length <= 1 Then
                            Airports(index - 1).tcnBand = tBand
                        Else
                            Airports(index - 1).tcnBand = Mid(tBand, 1, 1)
                        End If
                    End If

                    If Element = "tcnCallsign" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnCallsign = Value
                    End If

                    If Element = "tcnRange" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnRange = Value
                    End If

                    If Element = "tcnType" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnType = Value
                    End If

                    If Element = "layout" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 40 Then
                            Airports(index - 1).layout = nName
                        Else
                            Airports(index - 1).layout = Mid(nName, 1, 40)
                        End If
                    End If

                    If Element = "TL" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).TL = Value
                    End If

                    If Element = "ICAO" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 4 Then
                            Airports(index - 1).Icao = nName
                        Else
                            Airports(index - 1).Icao = Mid(nName, 1, 4)
                        End If
                    End If

                    If Element = "IATA" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 3 Then
                            Airports(index - 1).Iata = nName
                        Else
                            Airports(index - 1).Iata = Mid(nName, 1, 3)
                        End If
                    End If

                    ' The runway loop runs for every element inside an Airport, not only for
                    ' runway elements, so the padding step below is repeated many times per
                    ' record.
                    If index > 0 Then

                        Dim rwy As Integer = Airports(index - 1).runway.Length - 1

                        For i As Integer = 0 To rwy

                            ' Padding each nr back to three characters on every element keeps it
                            ' at full width even after a shorter Rwy_i_Nr such as "9L" was stored,
                            ' because the later elements of the same Airport repeat this step.
                            ReDim Preserve Airports(index - 1).runway(i).nr(2)

                            ' The element name carries the runway index, e.g. Rwy_2_Lda fills
                            ' runway(2).lda; an index above 3 matches no slot and is ignored.
                            If Element = "Rwy_" & i & "_Nr" Then

                                Dim nName As String = Trim(Value)
                                If nName.Length <= 3 Then
                                    Airports(index - 1).runway(i).nr = nName
                                Else
                                    Airports(index - 1).runway(i).nr = Mid(nName, 1, 3)
                                End If
                            End If

                            If Element = "Rwy_" & i & "_ThrX" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).thresholdX)
                            End If

                            If Element = "Rwy_" & i & "_ThrY" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).thresholdY)
                            End If

                            If Element = "Rwy_" & i & "_CntX" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).centerX)
                            End If

                            If Element = "Rwy_" & i & "_CntY" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).centerY)
                            End If

                            If Element = "Rwy_" & i & "_Ils" AndAlso IsNumeric(Value) Then
                                ' A frequency longer than five characters keeps its first five
                                ' before conversion, e.g. "1103000" becomes 11030.
                                If Value.Count > 5 Then
                                    Value = Mid(Value, 1, 5)
                                End If
                                Airports(index - 1).runway(i).ilsFreq = Value
                            End If

                            If Element = "Rwy_" & i & "_Crs" Then
                                ' The course is parsed with the en-US format, like the
                                ' coordinates, because the writers format it with numformat.
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).coarse)
                            End If

                            If Element = "Rwy_" & i & "_Toda" AndAlso IsNumeric(Value) Then
                                Airports(index - 1).runway(i).toda = Value
                            End If

                            If Element = "Rwy_" & i & "_Lda" AndAlso IsNumeric(Value) Then
                                Airports(index - 1).runway(i).lda = Value
                            End If


                            If Element = "Rwy_" & i & "_Width" AndAlso IsNumeric(Value) Then
                                Airports(index - 1).runway(i).width = Value
                            End If

                        Next
                    End If
                End If
            End While

        End Using

        Return Airports

    End Function

    ''' <summary>
    ''' Writes the whole table as indented XML that ReadAirportXml reads back, with Num set to each
    ''' element's array position. Single values use en-US formatting; whole numbers use the current
    ''' culture's ToString. Returns False for a Nothing table and True otherwise; with no declared
    ''' return type, the result is an Object.
    ''' </summary>
    Private Function WriteAirportXml(ByVal AirportTable() As DatabaseStructs.Airport, ByVal fName As String)

        If IsNothing(AirportTable) = True Then Return False

        ' Any earlier file at fName is removed before the new one is created.
        If IO.File.Exists(fName) Then IO.File.Delete(fName)

        If Not IO.File.Exists(fName) Then

            Dim settings As New Xml.XmlWriterSettings
            settings.Indent = True
            settings.IndentChars = ("    ")

            Dim writer As Xml.XmlWriter = Xml.XmlWriter.Create(fName, settings)
            Try
                writer.WriteStartDocument()
                writer.WriteStartElement("Airports")

                Dim numformat As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat

                For i As Integer = 0 To AirportTable.Length - 1
                    Dim nName As String
                    Dim tBand As String
                    Dim nLayout As String
                    Dim nIcao As String
                    Dim nIata As String

                    ' Char-array text fields become strings with the Chr(0) padding replaced by
                    ' spaces and then trimmed. In VB, = Nothing is also true for an empty string,
                    ' so an empty result is written as a single space, which the reader trims back
                    ' to empty.
                    nName = New String(AirportTable(i).name)
                    nName = nName.Replace(Chr(0), " "c)
                    nName = Trim(nName)
                    If nName = Nothing Then nName = " "

                    tBand = New String(AirportTable(i).tcnBand)
                    tBand = tBand.Replace(Chr(0), " "c)
                    tBand = Trim(tBand)
                    ' An empty TACAN band is written as "Y", so the XML never carries an empty
                    ' band.
                    If tBand = Nothing Then tBand = "Y"

                    nLayout = New String(AirportTable(i).layout)
                    nLayout = nLayout.Replace(Chr(0), " "c)
                    nLayout = Trim(nLayout)
                    If nLayout = Nothing Then nLayout = " "

                    nIcao = New String(AirportTable(i).Icao)
                    nIcao = nIcao.Replace(Chr(0), " "c)
                    nIcao = Trim(nIcao)
                    If nIcao = Nothing Then nIcao = " "

                    nIata = New String(AirportTable(i).Iata)
                    nIata = nIata.Replace(Chr(0), " "c)
                    nIata = Trim(nIata)
                    If nIata = Nothing Then nIata = " "

                    writer.WriteStartElement("Airport")
                    ' Num is the array position; the readers place each Airport by its order in
                    ' the file.
                    writer.WriteAttributeString("Num", i)
                    writer.WriteElementString("Id", AirportTable(i).id.ToString)
                    writer.WriteElementString("CountryId", AirportTable(i).countryId.ToString)
                    writer.WriteElementString("Name", nName)
                    writer.WriteElementString("CampId", AirportTable(i).campId.ToString)
                    writer.WriteElementString("objType", AirportTable(i).objType.ToString)
                    writer.WriteElementString("type", AirportTable(i).type.ToString)
                    writer.WriteElementString("x", AirportTable(i).x.ToString(numformat))
                    writer.WriteElementString("y", AirportTable(i).y.ToString(numformat))
                    writer.WriteElementString("z", AirportTable(i).z.ToString)
                    writer.WriteElementString("uhf", AirportTable(i).uhf.ToString)
                    writer.WriteElementString("vhf", AirportTable(i).vhf.ToString)
                    writer.WriteElementString("tcnChnl", AirportTable(i).tcnChnl.ToString)
                    writer.WriteElementString("tcnBand", tBand)
                    writer.WriteElementString("tcnCallsign", AirportTable(i).tcnCallsign.ToString)
                    writer.WriteElementString("tcnRange", AirportTable(i).tcnRange.ToString)
                    writer.WriteElementString("tcnType", AirportTable(i).tcnType.ToString)
                    writer.WriteElementString("layout", nLayout)
                    writer.WriteElementString("TL", AirportTable(i).TL.ToString)
                    writer.WriteElementString("ICAO", nIcao)
                    writer.WriteElementString("IATA", nIata)

                    ' A record without a runway array gets no Rwy elements; ReadAirportXml still
                    ' gives it four default runways when reading it back.
                    If AirportTable(i).runway IsNot Nothing Then
                        For j = 0 To AirportTable(i).runway.Length - 1
                            Dim nRun As String = New String(AirportTable(i).runway(j).nr)
                            nRun = nRun.Replace(Chr(0), " "c)
                            nRun = Trim(nRun)
                            If nRun = Nothing Then nRun = " "
                            writer.WriteElementString("Rwy_" & j & "_Nr", nRun)
                            writer.WriteElementString("Rwy_" & j & "_ThrX", AirportTable(i).runway(j).thresholdX.ToString(numformat))
                            writer.WriteElementString("Rwy_" & j & "_ThrY", AirportTable(i).runway(j).thresholdY.ToString(numformat))
                            writer.WriteElementString("Rwy_" & j & "_CntX", AirportTable(i).runway(j).centerX.ToString(numformat))
                            writer.WriteElementString("Rwy_" & j & "_CntY", AirportTable(i).runway(j).centerY.ToString(numformat))
                            writer.WriteElementString("Rwy_" & j & "_Ils", AirportTable(i).runway(j).ilsFreq.ToString)
                            writer.WriteElementString("Rwy_" & j & "_Crs", AirportTable(i).runway(j).coarse.ToString(numformat))
                            writer.WriteElementString("Rwy_" & j & "_Toda", AirportTable(i).runway(j).toda.ToString)
                            writer.WriteElementString("Rwy_" & j & "_Lda", AirportTable(i).runway(j).lda.ToString)
                            writer.WriteElementString("Rwy_" & j & "_Width", AirportTable(i).runway(j).width.ToString)
                        Next
                    End If
                    writer.WriteEndElement()
                Next
                writer.WriteEndDocument()
            Finally
                ' Finally closes the writer even if a write throws, which releases the file before
                ' any later access.
                writer.Close()
            End Try
            writer = Nothing
            ' The writer must be closed before this point, because File.AppendText opens the same
            ' file again to add a final line break after </Airports>.
            Using w As IO.StreamWriter = IO.File.AppendText(fName)
                w.WriteLine("")
            End Using
        End If

        Return True
    End Function


    ''' <summary>
    ''' Reads a theater file written by WriteAirportXmlSplit. It matches elements the same way as
    ''' ReadAirportXml and also reads a Rwy_i_ParkingChart text per runway, cut to 40 characters.
    ''' Unlike ReadAirportXml, it does not pad runway nr back to three characters. Id and CountryId
    ''' come back as the file's renumbered values.
    ''' </summary>
    Public Function ReadAirportXmlSplit(ByVal AirportFile As String) As DatabaseStructs.Airport()

        If IO.File.Exists(AirportFile) = False Then Return Nothing

        Dim index As Integer
        Dim Airports() As DatabaseStructs.Airport = New DatabaseStructs.Airport(-1) {}
        Dim numformat As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat


        Using xReader As Xml.XmlReader = Xml.XmlReader.Create(AirportFile)

            While xReader.Read()

                If xReader.IsStartElement = True Then
                    If xReader.Name <> "Airports" Then
                        If xReader.Name = "Airport" Then
                            Dim Num As Integer = xReader("Num")
                            ' As in ReadAirportXml, index is the number of Airport elements seen,
                            ' and the current record is Airports(index - 1).
                            index += 1
                            ReDim Preserve Airports(index - 1)
                            ReDim Preserve Airports(index - 1).runway(3)
                        End If
                    End If
                End If


                If xReader.NodeType = Xml.XmlNodeType.Element Then
                    Dim Element As String = xReader.Name
                    xReader.Read()
                    Dim Value As String = If(String.IsNullOrEmpty(xReader.Value) OrElse xReader.Value.Contains(Environment.NewLine), "", xReader.Value)

                    If Element = "Id" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).id = Value
                    End If

                    If Element = "CountryId" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).countryId = Value
                    End If

                    If Element = "Name" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 40 Then
                            Airports(index - 1).name = nName
                        Else
                            Airports(index - 1).name = Mid(nName, 1, 40)
                        End If
                    End If

                    If Element = "CampId" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).campId = Value
                    End If

                    If Element = "objType" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).objType = Value
                    End If

                    If Element = "type" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).type = Value
                    End If

                    If Element = "x" Then
                        Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).x)
                    End If

                    If Element = "y" Then
                        Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).y)
                    End If

                    If Element = "z" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).z = Value
                    End If

                    If Element = "uhf" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).uhf = Value
                    End If

                    If Element = "vhf" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).vhf = Value
                    End If

                    If Element = "tcnChnl" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnChnl = Value
                    End If

                    If Element = "tcnBand" Then
                        Dim tBand As String = Trim(Value)
                        If tBand.Length <= 1 Then
                            Airports(index - 1).tcnBand = tBand
                        Else
                            Airports(index - 1).tcnBand = Mid(tBand, 1, 1)
                        End If
                    End If

                    If Element = "tcnCallsign" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnCallsign = Value
                    End If

                    If Element = "tcnRange" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnRange = Value
                    End If

                    If Element = "tcnType" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).tcnType = Value
                    End If

                    If Element = "layout" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 40 Then
                            Airports(index - 1).layout = nName
                        Else
                            Airports(index - 1).layout = Mid(nName, 1, 40)
                        End If
                    End If

                    If Element = "TL" AndAlso IsNumeric(Value) Then
                        Airports(index - 1).TL = Value
                    End If

                    If Element = "ICAO" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 4 Then
                            Airports(index - 1).Icao = nName
                        Else
                            Airports(index - 1).Icao = Mid(nName, 1, 4)
                        End If
                    End If

                    If Element = "IATA" Then
                        Dim nName As String = Trim(Value)
                        If nName.Length <= 3 Then
                            Airports(index - 1).Iata = nName
                        Else
                            Airports(index - 1).Iata = Mid(nName, 1, 3)
                        End If
                    End If

                    If index > 0 Then

                        Dim rwy As Integer = Airports(index - 1).runway.Length - 1

                        For i As Integer = 0 To rwy

                            If Element = "Rwy_" & i & "_Nr" Then
                                Dim nName As String = Trim(Value)
                                If nName.Length <= 3 Then
                                    Airports(index - 1).runway(i).nr = nName
                                Else
                                    Airports(index - 1).runway(i).nr = Mid(nName, 1, 3)
                                End If
                            End If

                            If Element = "Rwy_" & i & "_ThrX" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).thresholdX)
                            End If

                            If Element = "Rwy_" & i & "_ThrY" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).thresholdY)
                            End If

                            If Element = "Rwy_" & i & "_CntX" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).centerX)
                            End If

                            If Element = "Rwy_" & i & "_CntY" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).centerY)
                            End If

                            If Element = "Rwy_" & i & "_Ils" AndAlso IsNumeric(Value) Then
                                If Value.Count > 5 Then
                                    Value = Mid(Value, 1, 5)
                                End If
                                Airports(index - 1).runway(i).ilsFreq = Value
                            End If

                            If Element = "Rwy_" & i & "_Crs" Then
                                Single.TryParse(Value, Globalization.NumberStyles.Float, numformat, Airports(index - 1).runway(i).coarse)
                            End If

                            If Element = "Rwy_" & i & "_Toda" AndAlso IsNumeric(Value) Then
                                Airports(index - 1).runway(i).toda = Value
                            End If

                            If Element = "Rwy_" & i & "_Lda" AndAlso IsNumeric(Value) Then
                                Airports(index - 1).runway(i).lda = Value
                            End If


                            If Element = "Rwy_" & i & "_Width" AndAlso IsNumeric(Value) Then
                                Airports(index - 1).runway(i).width = Value
                            End If

                            ' The parking chart is stored as trimmed text of at most 40
                            ' characters, e.g. a 50-character value keeps its first 40.
                            If Element = "Rwy_" & i & "_ParkingChart" Then
                                Dim nName As String = Trim(Value)
                                If nName.Length <= 40 Then
                                    Airports(index - 1).runway(i).ParkingChart = nName
                                Else
                                    Airports(index - 1).runway(i).ParkingChart = Mid(nName, 1, 40)
                                End If
                            End If
                        Next
                        ' This pass also runs for the Airport element itself, right after the
                        ' record is created, so every ParkingChart is an empty string rather than
                        ' Nothing even when the file has no ParkingChart elements.
                        For i As Integer = 0 To rwy
                            If Airports(index - 1).runway(i).ParkingChart Is Nothing Then
                                Airports(index - 1).runway(i).ParkingChart = ""
                            End If
                        Next
                    End If
                End If
            End While

        End Using

        Return Airports

    End Function


    ''' <summary>
    ''' Writes only the airports whose country, found by id in CountryTable, belongs to TheaterId.
    ''' Num counts from 0 and Id from 1 in write order, and CountryId becomes the country's 1-based
    ''' position among the theater's countries. The layout matches WriteAirportXml plus a
    ''' ParkingChart per runway. Returns False for a Nothing table and True otherwise.
    ''' </summary>
    Private Function WriteAirportXmlSplit(ByVal AirportTable() As DatabaseStructs.Airport, ByVal CountryTable() As DatabaseStructs.Country, ByVal fName As String, ByVal TheaterId As Integer, ByVal TheaterName As String)
        If IsNothing(AirportTable) = True Then Return False

        If IO.File.Exists(fName) Then IO.File.Delete(fName)

        Dim SingleCountryTable(-1) As DatabaseStructs.Country

        ' SingleCountryTable collects the theater's countries in CountryTable order and numbers
        ' them from 1; e.g. theater countries at positions 2, 5 and 9 of CountryTable get XmlID 1,
        ' 2 and 3.
        For i = 0 To CountryTable.Length - 1
            If CountryTable(i).theaterId = TheaterId Then
                ReDim Preserve SingleCountryTable(SingleCountryTable.Length)
                SingleCountryTable(SingleCountryTable.Length - 1) = CountryTable(i)
                SingleCountryTable(SingleCountryTable.Length - 1).XmlID = SingleCountryTable.Length
            End If
        Next

        ' XmlAirportId, and XmlAirportNum below, advance only for written airports, so skipped
        ' airports leave no gaps; e.g. if only airports 1 and 3 of five belong to the theater,
        ' they are written as Num 0, 1 and Id 1, 2.
        Dim XmlAirportId As Short = 1

        If Not IO.File.Exists(fName) Then

            Dim settings As New Xml.XmlWriterSettings
            settings.Indent = True
            settings.IndentChars = ("    ")

            Dim writer As Xml.XmlWriter = Xml.XmlWriter.Create(fName, settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("Airports")

            Dim numformat As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
            Dim XmlAirportNum As Short

            For i As Integer = 0 To AirportTable.Length - 1

                Dim AirportCountryId As Short = AirportTable(i).countryId
                Dim CountryPos As Short = -1
                Dim SingleCountryPos As Short = -1
                ' The airport's country is looked up in the full table to test its theater, and in
                ' the theater subset to get its new number.
                For j = 0 To CountryTable.Length - 1
                    If AirportCountryId = CountryTable(j).id Then
                        CountryPos = j
                        Exit For
                    End If
                Next
                For j = 0 To SingleCountryTable.Length - 1
                    If AirportCountryId = SingleCountryTable(j).id Then
                        SingleCountryPos = j
                        Exit For
                    End If
                Next
                ' An airport whose country id is not in CountryTable, or whose country belongs to
                ' another theater, is skipped.
                If CountryPos = -1 Then Continue For

                If TheaterId <> CountryTable(CountryPos).theaterId Then Continue For

                Dim nName As String
                Dim tBand As String
                Dim nLayout As String
                Dim nIcao As String
                Dim nIata As String

                nName = New String(AirportTable(i).name)
                nName = nName.Replace(Chr(0), " "c)
                nName = Trim(nName)
                If nName = Nothing Then nName = " "

                tBand = New String(AirportTable(i).tcnBand)
                tBand = tBand.Replace(Chr(0), " "c)
                tBand = Trim(tBand)
                If tBand = Nothing Then tBand = "Y"

                nLayout = New String(AirportTable(i).layout)
                nLayout = nLayout.Replace(Chr(0), " "c)
                nLayout = Trim(nLayout)
                If nLayout = Nothing Then nLayout = " "

                nIcao = New String(AirportTable(i).Icao)
                nIcao = nIcao.Replace(Chr(0), " "c)
                nIcao = Trim(nIcao)
                If nIcao = Nothing Then nIcao = " "

                nIata = New String(AirportTable(i).Iata)
                nIata = nIata.Replace(Chr(0), " "c)
                nIata = Trim(nIata)
                If nIata = Nothing Then nIata = " "

                writer.WriteStartElement("Airport")
                writer.WriteAttributeString("Num", CStr(XmlAirportNum))
                writer.WriteElementString("Id", XmlAirportId.ToString)
                ' CountryId is written only when the country was found in the theater subset;
                ' otherwise the element is left out of this Airport.
                If SingleCountryPos <> -1 Then
                    writer.WriteElementString("CountryId", SingleCountryTable(SingleCountryPos).XmlID.ToString)
                End If
                writer.WriteElementString("Name", nName)
                writer.WriteElementString("CampId", AirportTable(i).campId.ToString)
                writer.WriteElementString("objType", AirportTable(i).objType.ToString)
                writer.WriteElementString("type", AirportTable(i).type.ToString)
                writer.WriteElementString("x", AirportTable(i).x.ToString(numformat))
                writer.WriteElementString("y", AirportTable(i).y.ToString(numformat))
                writer.WriteElementString("z", AirportTable(i).z.ToString)
                writer.WriteElementString("uhf", AirportTable(i).uhf.ToString)
                writer.WriteElementString("vhf", AirportTable(i).vhf.ToString)
                writer.WriteElementString("tcnChnl", AirportTable(i).tcnChnl.ToString)
                writer.WriteElementString("tcnBand", tBand)
                writer.WriteElementString("tcnCallsign", AirportTable(i).tcnCallsign.ToString)
                writer.WriteElementString("tcnRange", AirportTable(i).tcnRange.ToString)
                writer.WriteElementString("tcnType", AirportTable(i).tcnType.ToString)
                writer.WriteElementString("layout", nLayout)
                writer.WriteElementString("TL", AirportTable(i).TL.ToString)
                writer.WriteElementString("ICAO", nIcao)
                writer.WriteElementString("IATA", nIata)

                ' Every airport that passes the theater filter must carry a runway array, and all
                ' of its entries are written.
                For j = 0 To AirportTable(i).runway.Length - 1
                    Dim nRun As String = New String(AirportTable(i).runway(j).nr)
                    nRun = nRun.Replace(Chr(0), " "c)
                    nRun = Trim(nRun)
                    If nRun = Nothing Then nRun = " "
                    ' ParkingChart is normalized like the other text fields, so an empty chart is
                    ' written as one space and ReadAirportXmlSplit reads it back as empty.
                    Dim ParkingChart As String = New String(AirportTable(i).runway(j).ParkingChart)
                    ParkingChart = ParkingChart.Replace(Chr(0), " "c)
                    ParkingChart = Trim(ParkingChart)
                    If ParkingChart = Nothing Then ParkingChart = " "
                    writer.WriteElementString("Rwy_" & j & "_Nr", nRun)
                    writer.WriteElementString("Rwy_" & j & "_ThrX", AirportTable(i).runway(j).thresholdX.ToString(numformat))
                    writer.WriteElementString("Rwy_" & j & "_ThrY", AirportTable(i).runway(j).thresholdY.ToString(numformat))
                    writer.WriteElementString("Rwy_" & j & "_CntX", AirportTable(i).runway(j).centerX.ToString(numformat))
                    writer.WriteElementString("Rwy_" & j & "_CntY", AirportTable(i).runway(j).centerY.ToString(numformat))
                    writer.WriteElementString("Rwy_" & j & "_Ils", AirportTable(i).runway(j).ilsFreq.ToString)
                    writer.WriteElementString("Rwy_" & j & "_Crs", AirportTable(i).runway(j).coarse.ToString(numformat))
                    writer.WriteElementString("Rwy_" & j & "_Toda", AirportTable(i).runway(j).toda.ToString)
                    writer.WriteElementString("Rwy_" & j & "_Lda", AirportTable(i).runway(j).lda.ToString)
                    writer.WriteElementString("Rwy_" & j & "_Width", AirportTable(i).runway(j).width.ToString)
                    writer.WriteElementString("Rwy_" & j & "_ParkingChart", ParkingChart)
                Next
                writer.WriteEndElement()
                XmlAirportNum += 1
                XmlAirportId += 1
            Next
            writer.WriteEndDocument()
            ' The writer is closed before the append below, since File.AppendText opens the same
            ' file to add the final line break.
            writer.Close()
            writer = Nothing
            Using w As IO.StreamWriter = IO.File.AppendText(fName)
                w.WriteLine("")
            End Using
        End If

        Return True
    End Function

End Class
