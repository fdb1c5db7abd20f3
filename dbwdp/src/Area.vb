' Converts tables of Area records between a fixed-size binary file and XML files. LoadArea and
' SaveAreaTable are the entry points: a flag picks either the binary pair ReadArea and WriteArea
' or the XML pair ReadAreaXml and WriteAreaXml, and in XML mode ".dat" in the file name becomes
' ".xml". SaveAreaSplit writes the areas of one theater to Database\<theater name>\Areas.xml below
' a program folder through WriteAreaXmlSplit, which renumbers ids from 1, and ReadAreaXmlSplit
' reads such a file back without theater ids. Every format holds, per area, two Short ids, a name
' of up to 40 characters and five 3D points stored as Single, and XML numbers always use the en-US
' format.
Imports System.IO
Imports System.Xml

''' <summary>
''' The class has no fields, so calls share nothing but the files they read and write.
''' </summary>
Public Class Area


    ''' <summary>
    ''' When the chosen file does not exist, the result is the one-element array created below,
    ''' holding a default Area, not Nothing. ReadXML is passed ByRef but is only read.
    ''' </summary>
    Function LoadArea(ByVal fName As String, ByRef ReadXML As Boolean) As DatabaseStructs.Area()
        Dim tbl(0) As DatabaseStructs.Area

        If ReadXML = True Then
            'try to read xml file
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            ' Both branches check for the file themselves, so a missing file keeps the default
            ' one-element table.
            If File.Exists(fName) Then
                tbl = ReadAreaXml(fName)
            End If
        Else
            'read fst file
            If File.Exists(fName) Then
                tbl = ReadArea(fName)
            End If
        End If

        Return tbl
    End Function
    ''' <summary>
    ''' numArea is used only by the binary path, where it sets both the count stored in the file and
    ''' the number of records written. The XML path writes every entry of AreaTable. Returns False
    ''' for a Nothing table, otherwise the writer's result.
    ''' </summary>
    Function SaveAreaTable(ByVal AreaTable() As DatabaseStructs.Area, ByVal numArea As Short, ByVal fName As String, ByRef ReadXml As Boolean) As Boolean
        Dim isWritten As Boolean = False
        If IsNothing(AreaTable) Then Return False
        ' try to write to xml file
        If ReadXml = True Then
            ' This is the same renaming as in LoadArea, so a save and a later load with the same
            ' name and flag use the same file.
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            isWritten = WriteAreaXml(AreaTable, fName)
        Else
            'write to fst file
            isWritten = WriteArea(AreaTable, numArea, fName)
        End If

        Return isWritten
    End Function
    ''' <summary>
    ''' Saves the Area split up in different directories, by Theatre 
    ''' </summary>
    Public Function SaveAreaSplit(ByVal AreaTable() As DatabaseStructs.Area, ByVal TheaterTable() As DatabaseStructs.Theater, ByVal ProgramDir As String, ByVal TheaterId As Integer)
        Dim TheaterName As String, TheaterDir As String, XmlFilename As String
        ' index stays -1 when no theater has the requested id, which leads to the Return False
        ' branch below.
        Dim index As Integer = -1
        ' A Nothing table returns before any folder is created.
        If AreaTable Is Nothing Then Return False

        'allgemeine Pfade zusammensetzen, die in allen Bereichen gleich sind
        ProgramDir = ProgramDir & "\Database\"

        ' This is a linear search, so the first theater with a matching id wins when ids repeat.
        For i = 0 To TheaterTable.Length - 1
            If TheaterTable(i).id = TheaterId Then
                index = i
                Exit For
            End If
        Next

        ' The test passes only when the search above found a theater.
        If index >= 0 And index < TheaterTable.Length Then
            'Herausfinden, welches Theater dem gesuchten Zone _ ID entspricht und erzeugen des Pfades
            TheaterName = Trim(New String(TheaterTable(index).name).Replace(Chr(0), ""))
            ' ProgramDir already ends in "\Database\", so a program folder "App" and the theater
            ' "North" give "App\Database\North".
            TheaterDir = ProgramDir & TheaterName

            ' Remove null characters
            TheaterDir = TheaterDir.Replace(Chr(0), "")

            'leading and tailing space is erased, when done in the file browser box. we need to do it manually
            TheaterDir = Trim(TheaterDir)

            'check if a directory with this name exists. If not, create one
            If IO.Directory.Exists(TheaterDir) = False Then
                ' CreateDirectory also creates a missing Database folder along the way.
                IO.Directory.CreateDirectory(TheaterDir)
            End If

            ' Only write the files when the directories where generated
            If IO.Directory.Exists(TheaterDir) = True Then
                ''built filename
                XmlFilename = TheaterDir & "\Areas.xml"
                '' write file
                WriteAreaXmlSplit(AreaTable, XmlFilename, TheaterId, TheaterName)
            End If
        Else
            ' An unknown theater id writes nothing.
            Return False
        End If

        ' True here means that the theater id was found.
        Return True
    End Function
    ''' <summary>
    ''' The binary layout is a 2-byte count followed by one 104-byte record per area: 2 bytes id, 2
    ''' bytes theater id, 40 name bytes and 15 Singles of 4 bytes each. Record i therefore starts at
    ''' offset 2 + 104 × i, so the third record (i = 2) starts at byte 210.
    ''' </summary>
    Private Function ReadArea(ByVal AreaFile As String) As DatabaseStructs.Area()
        'if file exists
        If Not File.Exists(AreaFile) Then
            Return Nothing
        End If
        'open up a file stream
        Dim fs As New System.IO.FileStream(AreaFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim FullFile(fs.Length) As Byte
        fs.Read(FullFile, 0, fs.Length)
        fs.Close()
        fs.Dispose()

        Dim offset As Integer = 0

        ' A count of 0 gives AreaTable(-1), an empty array, and the loop below does not run.
        Dim numAreas As Short = BitConverter.ToInt16(FullFile, offset)
        offset += 2
        Dim AreaTable(numAreas - 1) As DatabaseStructs.Area
        For i As Integer = 0 To numAreas - 1
            Dim a As New DatabaseStructs.Area

            a.id = BitConverter.ToInt16(FullFile, offset)
            offset += 2

            a.TheaterId = BitConverter.ToInt16(FullFile, offset)
            offset += 2

            'LoadName
            System.Array.Resize(a.name, 20)

            ' The 40 bytes are decoded with Encoding.Default and replace the array sized on the
            ' line above. Trailing null bytes stay in the name as null characters, which the XML
            ' writers later turn into spaces and trim.
            a.name = System.Text.Encoding.Default.GetString(FullFile, offset, 40).ToCharArray
            offset += 40


            ' The 15 coordinates follow in the order point 1 to 5 and x, y, z within each point.
            ' WriteArea and the XML elements P1_x to P5_z use the same order.
            a.Point1_X = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point1_Y = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point1_Z = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point2_X = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point2_Y = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point2_Z = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point3_X = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point3_Y = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point3_Z = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point4_X = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point4_Y = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point4_Z = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point5_X = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point5_Y = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            a.Point5_Z = BitConverter.ToSingle(FullFile, offset)
            offset += 4

            AreaTable(i) = a
        Next


        Return AreaTable
    End Function

    ''' <summary>
    ''' Writes the count, then per area the two ids, 40 name bytes and the 15 point singles in the
    ''' same order the reader uses. Returns True whenever it finishes; IO errors are thrown to the
    ''' caller.
    ''' </summary>
    Private Function WriteArea(ByVal AreaTable() As DatabaseStructs.Area, ByVal numAreas As Short, ByVal fileName As String) As Boolean
        'check size of the file
        Dim fLen As Integer = 0
        ' Each pass adds the 104 bytes of one record, and the loop runs numAreas + 1 times. With 3
        ' areas fLen is 416 and FullFile below holds 417 bytes, while the count and the records
        ' take 2 + 3 × 104 = 314. The remaining bytes stay zero and are written to the file as
        ' well.
        For i = 0 To numAreas
            fLen += 2 'area_id as int
            fLen += 2 'mix_Id (1)
            fLen += 40 'area_name (1)
            fLen += 4 'point 1 x as floating point (4)
            fLen += 4 'point 1 y as floating point (4)
            fLen += 4 'point 1 z as floating point (4)
            fLen += 4 'point 2 x as floating point (4)
            fLen += 4 'point 2 y as floating point (4)
            fLen += 4 'point 2 z as floating point (4)
            fLen += 4 'point 3 x as floating point (4)
            fLen += 4 'point 3 y as floating point (4)
            fLen += 4 'point 3 z as floating point (4)
            fLen += 4 'point 4 x as floating point (4)
            fLen += 4 'point 4 y as floating point (4)
            fLen += 4 'point 4 z as floating point (4)
            fLen += 4 'point 5 x as floating point (4)
            fLen += 4 'point 5 y as floating point (4)
            fLen += 4 'point 5 z as floating point (4)

        Next

        Dim FullFile(fLen) As Byte
        Dim offset As Integer = 0


        'write number of Areas
        System.Array.Copy(BitConverter.GetBytes(numAreas), 0, FullFile, offset, 2)
        offset += 2
        'loop index
        Dim j As Integer = 0

        'variables used to hold the byte info before transfer to the save file array.
        Dim nameBuf(39) As Byte
        ' These buffers are replaced by the arrays that BitConverter.GetBytes returns, so their
        ' declared size has no effect. Only 4 bytes of each are copied.
        Dim Point1_X(4) As Byte
        Dim Point1_Y(4) As Byte
        Dim Point1_Z(4) As Byte
        Dim Point2_X(4) As Byte
        Dim Point2_Y(4) As Byte
        Dim Point2_Z(4) As Byte
        Dim Point3_X(4) As Byte
        Dim Point3_Y(4) As Byte
        Dim Point3_Z(4) As Byte
        Dim Point4_X(4) As Byte
        Dim Point4_Y(4) As Byte
        Dim Point4_Z(4) As Byte
        Dim Point5_X(4) As Byte
        Dim Point5_Y(4) As Byte
        Dim Point5_Z(4) As Byte

        ' The loop is bounded by numAreas, not by AreaTable.Length, so the table must hold at
        ' least numAreas entries.
        For i = 0 To (numAreas - 1)
            'write the IDS
            System.Array.Copy(BitConverter.GetBytes(AreaTable(i).id), 0, FullFile, offset, 2)
            offset += 2
            System.Array.Copy(BitConverter.GetBytes(AreaTable(i).TheaterId), 0, FullFile, offset, 2)
            offset += 2
            'write area name (40)
            If New String(AreaTable(i).name).Length < 40 Then Array.Resize(AreaTable(i).name, 40)
            ' With a single-byte code page, 40 characters give 40 bytes. A name longer than 40
            ' characters keeps only its first 40 bytes, because the loop below copies bytes 0 to
            ' 39.
            Dim nameBytes() As Byte = System.Text.Encoding.Default.GetBytes(AreaTable(i).name)
            For j = 0 To 39
                ' A shorter name, as read from the XML file, is padded with null chars to 40
                ' above. It is encoded with the system ANSI code page, as ReadArea decodes it.
                nameBuf(j) = nameBytes(j)
            Next
            System.Array.Copy(nameBuf, 0, FullFile, offset, 40)
            offset += 40
            'write point 1 x as floating point (4)
            Point1_X = BitConverter.GetBytes(AreaTable(i).Point1_X)
            ' Each Single takes 4 bytes at the running offset, in the same order that ReadArea
            ' reads them.
            System.Array.Copy(Point1_X, 0, FullFile, offset, 4)
            offset += 4
            'write point 1 y as floating point (4) 
            Point1_Y = BitConverter.GetBytes(AreaTable(i).Point1_Y)
            System.Array.Copy(Point1_Y, 0, FullFile, offset, 4)
            offset += 4
            'write point 1 z as floating point (4)
            Point1_Z = BitConverter.GetBytes(AreaTable(i).Point1_Z)
            System.Array.Copy(Point1_Z, 0, FullFile, offset, 4)
            offset += 4
            'write point 2 x as floating point (4)
            Point2_X = BitConverter.GetBytes(AreaTable(i).Point2_X)
            System.Array.Copy(Point2_X, 0, FullFile, offset, 4)
            offset += 4
            'write point 2 y as floating point (4) 
            Point2_Y = BitConverter.GetBytes(AreaTable(i).Point2_Y)
            System.Array.Copy(Point2_Y, 0, FullFile, offset, 4)
            offset += 4
            'write point 2 z as floating point (4)
            Point2_Z = BitConverter.GetBytes(AreaTable(i).Point2_Z)
            System.Array.Copy(Point2_Z, 0, FullFile, offset, 4)
            offset += 4
            'write point 3 x as floating point (4)
            Point3_X = BitConverter.GetBytes(AreaTable(i).Point3_X)
            System.Array.Copy(Point3_X, 0, FullFile, offset, 4)
            offset += 4
            'write point 3 y as floating point (4) 
            Point3_Y = BitConverter.GetBytes(AreaTable(i).Point3_Y)
            System.Array.Copy(Point3_Y, 0, FullFile, offset, 4)
            offset += 4
            'write point 3 z as floating point (4)
            Point3_Z = BitConverter.GetBytes(AreaTable(i).Point3_Z)
            System.Array.Copy(Point3_Z, 0, FullFile, offset, 4)
            offset += 4
            'write point 4 x as floating point (4)
            Point4_X = BitConverter.GetBytes(AreaTable(i).Point4_X)
            System.Array.Copy(Point4_X, 0, FullFile, offset, 4)
            offset += 4
            'write point 4 y as floating point (4) 
            Point4_Y = BitConverter.GetBytes(AreaTable(i).Point4_Y)
            System.Array.Copy(Point4_Y, 0, FullFile, offset, 4)
            offset += 4
            'write point 4 z as floating point (4)
            Point4_Z = BitConverter.GetBytes(AreaTable(i).Point4_Z)
            System.Array.Copy(Point4_Z, 0, FullFile, offset, 4)
            offset += 4
            'write point 5 x as floating point (4)
            Point5_X = BitConverter.GetBytes(AreaTable(i).Point5_X)
            System.Array.Copy(Point5_X, 0, FullFile, offset, 4)
            offset += 4
            'write point 5 y as floating point (4) 
            Point5_Y = BitConverter.GetBytes(AreaTable(i).Point5_Y)
            System.Array.Copy(Point5_Y, 0, FullFile, offset, 4)
            offset += 4
            'write point 5 z as floating point (4)
            Point5_Z = BitConverter.GetBytes(AreaTable(i).Point5_Z)
            System.Array.Copy(Point5_Z, 0, FullFile, offset, 4)
            offset += 4
        Next


        Dim fl As FileStream
        ' FileMode.Create overwrites an existing file, so the new table replaces the old one
        ' completely.
        fl = New FileStream(fileName, FileMode.Create, FileAccess.Write)
        fl.Write(FullFile, 0, FullFile.Length)
        fl.Close()
        fl.Dispose()

        Return True
    End Function


    ''' <summary>
    ''' Each start element named "Area" adds one entry, and every later field element fills the
    ''' newest entry (counter - 1). A field element that comes before the first Area would index -1
    ''' and throw.
    ''' </summary>
    Private Function ReadAreaXml(ByVal AreaFile As String) As DatabaseStructs.Area()
        If Not File.Exists(AreaFile) Then
            Return Nothing
        End If

        Dim counter As Integer
        ' An array with upper bound -1 is empty, so a file with no Area elements returns an empty
        ' array, not Nothing.
        Dim AreaTbl(-1) As DatabaseStructs.Area
        Dim strLine As String
        ' The en-US culture is created with user overrides turned off, so the decimal separator is
        ' always a point, whatever the machine's settings are.
        Dim MyNumberFormat As Globalization.NumberFormatInfo = New Globalization.CultureInfo("en-US", False).NumberFormat
        Using reader As XmlReader = XmlReader.Create(AreaFile)
            Dim value As String

            While reader.Read()
                If reader.IsStartElement Then
                    If reader.Name <> "Areas" Then
                        If reader.Name = "Area" Then
                            ' A missing Num attribute converts to 0 and a non-numeric one throws.
                            ' Entries are placed in the order they appear in the file, not by Num.
                            Dim no As Integer = CInt(reader("Num"))
                            counter += 1
                            Array.Resize(AreaTbl, counter)
                        End If
                    End If
                End If
                If reader.NodeType = XmlNodeType.Element Then
                    Dim element As String = reader.Name
                    ' This single Read moves to the node after the start element: its text for a
                    ' leaf such as Id, or the whitespace before the first child for Area. That
                    ' node's value is then used as the element's value.
                    reader.Read()
                    ' Empty text, or text containing a line break, counts as no value. The Id test
                    ' then fails and the point parsers store 0.
                    If String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(Environment.NewLine) Then
                        value = ""
                    Else
                        value = reader.Value
                    End If

                    ' An Id is kept only when it is numeric. CShort rounds fractions, so "7.6"
                    ' becomes 8, and a number outside -32768 to 32767 makes CShort throw.
                    If element = "Id" AndAlso IsNumeric(value) Then AreaTbl(counter - 1).id = CShort(value)
                    If element = "TheaterId" AndAlso IsNumeric(value) Then AreaTbl(counter - 1).TheaterId = CShort(value)

                    If element = "Name" Then
                        strLine = Trim(value)
                        ' Names longer than 40 characters are cut, so a 45-character name keeps
                        ' its first 40. Shorter names are not padded here.
                        If strLine.Length <= 40 Then
                            AreaTbl(counter - 1).name = strLine
                        Else
                            AreaTbl(counter - 1).name = Mid(strLine, 1, 40)
                        End If
                    End If

                    ' TryParse stores 0 in the field when parsing fails. With NumberStyles.Float,
                    ' "1.5", "-2" and "1E3" parse, but "1,5" gives 0.
                    If element = "P1_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point1_X)
                    If element = "P1_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point1_Y)
                    If element = "P1_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point1_Z)
                    If element = "P2_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point2_X)
                    If element = "P2_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point2_Y)
                    If element = "P2_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point2_Z)
                    If element = "P3_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point3_X)
                    If element = "P3_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point3_Y)
                    If element = "P3_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point3_Z)
                    If element = "P4_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point4_X)
                    If element = "P4_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point4_Y)
                    If element = "P4_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point4_Z)
                    If element = "P5_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point5_X)
                    If element = "P5_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point5_Y)
                    If element = "P5_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point5_Z)

                End If
            End While
        End Using
        Return AreaTbl
    End Function

    ''' <summary>
    ''' Every entry of AreaTable is written, however many the binary count would hold. The existing
    ''' file is deleted first, so the new table fully replaces it.
    ''' </summary>
    Private Function WriteAreaXml(ByVal AreaTable() As DatabaseStructs.Area, ByVal fName As String)
        If AreaTable Is Nothing Then Return False
        Dim strLine As String

        'delete the xml if it exists. Xml is written non-linear and will garble the textfile if not closed properly
        If File.Exists(fName) Then
            File.Delete(fName)
        End If

        If Not File.Exists(fName) Then
            ' The indentation only affects layout. ReadAreaXml treats the whitespace between
            ' elements as no value.
            Dim settings As XmlWriterSettings = New XmlWriterSettings
            settings.Indent = True
            settings.IndentChars = ("    ")
            Dim writer As XmlWriter = XmlWriter.Create(fName, settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("Areas")

            ' add a US culture
            Dim usCulture As New Globalization.CultureInfo("en-US", False)
            'write the NumberFormatInfo of the US culture
            Dim MyNumberFormat As Globalization.NumberFormatInfo = usCulture.NumberFormat


            For i = 0 To AreaTable.Length - 1

                strLine = New String(AreaTable(i).name)
                ' Null padding from the binary file becomes spaces and is then trimmed, so "Bay"
                ' followed by 37 nulls is written as "Bay".
                strLine = strLine.Replace(Chr(0), Chr(32))
                strLine = Trim(strLine)
                ' An empty string compares equal to Nothing in Visual Basic, so an empty name is
                ' written as one space, which the readers trim back to an empty name.
                If strLine = Nothing Then strLine = " "

                writer.WriteStartElement("Area")
                ' Num is the zero-based position in the table. The readers do not use it to place
                ' entries.
                writer.WriteAttributeString("Num", CStr(i))
                writer.WriteElementString("Id", AreaTable(i).id.ToString)
                writer.WriteElementString("TheaterId", AreaTable(i).TheaterId.ToString)
                writer.WriteElementString("Name", strLine)
                ' The points are written in the en-US format of MyNumberFormat, with a point as
                ' the decimal separator, and the readers parse them in the same format, so a file
                ' reads back the same under any culture.
                writer.WriteElementString("P1_x", AreaTable(i).Point1_X.ToString(MyNumberFormat))
                writer.WriteElementString("P1_y", AreaTable(i).Point1_Y.ToString(MyNumberFormat))
                writer.WriteElementString("P1_z", AreaTable(i).Point1_Z.ToString(MyNumberFormat))
                writer.WriteElementString("P2_x", AreaTable(i).Point2_X.ToString(MyNumberFormat))
                writer.WriteElementString("P2_y", AreaTable(i).Point2_Y.ToString(MyNumberFormat))
                writer.WriteElementString("P2_z", AreaTable(i).Point2_Z.ToString(MyNumberFormat))
                writer.WriteElementString("P3_x", AreaTable(i).Point3_X.ToString(MyNumberFormat))
                writer.WriteElementString("P3_y", AreaTable(i).Point3_Y.ToString(MyNumberFormat))
                writer.WriteElementString("P3_z", AreaTable(i).Point3_Z.ToString(MyNumberFormat))
                writer.WriteElementString("P4_x", AreaTable(i).Point4_X.ToString(MyNumberFormat))
                writer.WriteElementString("P4_y", AreaTable(i).Point4_Y.ToString(MyNumberFormat))
                writer.WriteElementString("P4_z", AreaTable(i).Point4_Z.ToString(MyNumberFormat))
                writer.WriteElementString("P5_x", AreaTable(i).Point5_X.ToString(MyNumberFormat))
                writer.WriteElementString("P5_y", AreaTable(i).Point5_Y.ToString(MyNumberFormat))
                writer.WriteElementString("P5_z", AreaTable(i).Point5_Z.ToString(MyNumberFormat))
                writer.WriteEndElement()

            Next

            ' WriteEndDocument closes the root element before the writer is closed.
            writer.WriteEndDocument()
            writer.Close()
            writer = Nothing

            ' The line break is appended only after the writer has closed the file, so the file
            ' ends with a newline.
            Using w As StreamWriter = File.AppendText(fName)
                w.WriteLine("")
            End Using
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the XML Area File from a TheatreId only directory
    ''' </summary>
    Public Function ReadAreaXmlSplit(ByVal AreaFile As String) As DatabaseStructs.Area()
        ' This reads the files that WriteAreaXmlSplit writes. TheaterId is never read, so it keeps
        ' its default value in every entry, and Id is the 1-based number assigned when the file
        ' was written.
        If Not File.Exists(AreaFile) Then
            Return Nothing
        End If

        Dim counter As Integer
        ' As in ReadAreaXml, a file without Area elements gives an empty array.
        Dim AreaTbl(-1) As DatabaseStructs.Area
        Dim strLine As String
        Dim MyNumberFormat As Globalization.NumberFormatInfo = New Globalization.CultureInfo("en-US", False).NumberFormat
        Using reader As XmlReader = XmlReader.Create(AreaFile)
            Dim value As String

            While reader.Read()
                If reader.IsStartElement Then
                    ' The root of a split file is named "Areas_" plus the theater name, so it
                    ' fails both tests and adds no entry. Only elements named exactly "Area" start
                    ' a new entry.
                    If reader.Name <> "Areas" Then
                        If reader.Name = "Area" Then
                            Dim no As Integer = CInt(reader("Num"))
                            counter += 1
                            Array.Resize(AreaTbl, counter)
                        End If
                    End If
                End If
                If reader.NodeType = XmlNodeType.Element Then
                    Dim element As String = reader.Name
                    reader.Read()
                    ' As in ReadAreaXml, empty text or text containing a line break counts as no
                    ' value.
                    If String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(Environment.NewLine) Then
                        value = ""
                    Else
                        value = reader.Value
                    End If

                    ' The ids read here are the renumbered ones, 1, 2, 3 and so on, not the ids of
                    ' the full table.
                    If element = "Id" AndAlso IsNumeric(value) Then AreaTbl(counter - 1).id = CShort(value)

                    If element = "Name" Then
                        strLine = Trim(value)
                        ' Names are trimmed and cut to 40 characters, as in ReadAreaXml.
                        If strLine.Length <= 40 Then
                            AreaTbl(counter - 1).name = strLine
                        Else
                            AreaTbl(counter - 1).name = Mid(strLine, 1, 40)
                        End If
                    End If

                    ' When reading the data we simply ignore the TheaterId parameters, they are unimportant for further processing
                    ' They will be set correctly when saving to the database

                    If element = "P1_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point1_X)
                    If element = "P1_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point1_Y)
                    If element = "P1_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point1_Z)
                    If element = "P2_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point2_X)
                    If element = "P2_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point2_Y)
                    If element = "P2_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point2_Z)
                    If element = "P3_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point3_X)
                    If element = "P3_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point3_Y)
                    If element = "P3_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point3_Z)
                    If element = "P4_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point4_X)
                    If element = "P4_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point4_Y)
                    If element = "P4_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point4_Z)
                    If element = "P5_x" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point5_X)
                    If element = "P5_y" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point5_Y)
                    If element = "P5_z" Then Single.TryParse(value, Globalization.NumberStyles.Float, MyNumberFormat, AreaTbl(counter - 1).Point5_Z)

                End If
            End While
        End Using
        Return AreaTbl
    End Function

    ''' <summary>
    ''' Only the areas whose TheaterId matches are written, numbered again from the start. With
    ''' areas of theaters 2, 5 and 2 and TheaterId 2, the first and third areas are written with Num
    ''' 0 and 1 and Id 1 and 2.
    ''' </summary>
    Private Function WriteAreaXmlSplit(ByVal AreaTable() As DatabaseStructs.Area, ByVal fName As String, ByVal TheaterId As Integer, ByVal TheaterName As String)
        If AreaTable Is Nothing Then Return False
        Dim strLine As String
        Dim Areaname As String
        ' count is the zero-based position among the written areas and becomes the Num attribute.
        Dim count As Short = 0
        Dim TheaterAreaID As Short

        'delete the xml if it exists. Xml is written non-linear and will garble the textfile if not closed properly
        If File.Exists(fName) Then
            File.Delete(fName)
        End If

        ' TheaterAreaID gives the written areas ids starting at 1. The ids in the source table are
        ' not written.
        TheaterAreaID = 1
        If Not File.Exists(fName) Then
            Dim settings As XmlWriterSettings = New XmlWriterSettings
            settings.Indent = True
            settings.IndentChars = ("    ")
            Dim writer As XmlWriter = XmlWriter.Create(fName, settings)
            writer.WriteStartDocument()
            ' Spaces in the theater name become underscores for the root element name, so "North
            ' Sea" gives "Areas_North_Sea".
            TheaterName = Replace(TheaterName, " ", "_")
            Areaname = "Areas_" & TheaterName
            writer.WriteStartElement(Areaname)

            ' add a US culture
            Dim usCulture As New Globalization.CultureInfo("en-US", False)
            'write the NumberFormatInfo of the US culture
            Dim MyNumberFormat As Globalization.NumberFormatInfo = usCulture.NumberFormat

            For i = 0 To AreaTable.Length - 1
                ' write only when the TheaterId matches
                If TheaterId = AreaTable(i).TheaterId Then

                    strLine = New String(AreaTable(i).name)
                    ' Null characters become spaces and are then trimmed, as in WriteAreaXml.
                    strLine = strLine.Replace(Chr(0), Chr(32))
                    strLine = Trim(strLine)
                    ' As in WriteAreaXml, an empty name is written as one space.
                    If strLine = Nothing Then strLine = " "

                    writer.WriteStartElement("Area")
                    writer.WriteAttributeString("Num", CStr(count))
                    ' No TheaterId element is written, and the folder the file sits in is what
                    ' ties it to its theater.
                    writer.WriteElementString("Id", TheaterAreaID.ToString)
                    writer.WriteElementString("Name", strLine)
                    writer.WriteElementString("P1_x", AreaTable(i).Point1_X.ToString(MyNumberFormat))
                    writer.WriteElementString("P1_y", AreaTable(i).Point1_Y.ToString(MyNumberFormat))
                    writer.WriteElementString("P1_z", AreaTable(i).Point1_Z.ToString(MyNumberFormat))
                    writer.WriteElementString("P2_x", AreaTable(i).Point2_X.ToString(MyNumberFormat))
                    writer.WriteElementString("P2_y", AreaTable(i).Point2_Y.ToString(MyNumberFormat))
                    writer.WriteElementString("P2_z", AreaTable(i).Point2_Z.ToString(MyNumberFormat))
                    writer.WriteElementString("P3_x", AreaTable(i).Point3_X.ToString(MyNumberFormat))
                    writer.WriteElementString("P3_y", AreaTable(i).Point3_Y.ToString(MyNumberFormat))
                    writer.WriteElementString("P3_z", AreaTable(i).Point3_Z.ToString(MyNumberFormat))
                    writer.WriteElementString("P4_x", AreaTable(i).Point4_X.ToString(MyNumberFormat))
                    writer.WriteElementString("P4_y", AreaTable(i).Point4_Y.ToString(MyNumberFormat))
                    writer.WriteElementString("P4_z", AreaTable(i).Point4_Z.ToString(MyNumberFormat))
                    writer.WriteElementString("P5_x", AreaTable(i).Point5_X.ToString(MyNumberFormat))
                    writer.WriteElementString("P5_y", AreaTable(i).Point5_Y.ToString(MyNumberFormat))
                    writer.WriteElementString("P5_z", AreaTable(i).Point5_Z.ToString(MyNumberFormat))
                    writer.WriteEndElement()

                    ' Both counters move forward only for written areas, so skipped areas leave no
                    ' gaps in Num or Id.
                    count += 1
                    TheaterAreaID += 1
                End If

            Next

            writer.WriteEndDocument()
            writer.Close()
            writer = Nothing

            ' As in WriteAreaXml, a newline is appended once the writer has closed the file.
            Using w As StreamWriter = File.AppendText(fName)
                w.WriteLine("")
            End Using
        End If

        Return True
    End Function
End Class
