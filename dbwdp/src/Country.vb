' Loads and saves the country table either as a fixed-width binary file or as an XML file, and
' writes per-theater XML copies. LoadCountry and SaveCountryTable are the entry points. When the
' XML flag is set, both turn the .dat file name into the .xml name, then hand off to the matching
' private reader or writer, so a table saved one way is found by a load done the same way.
' SaveCountrySplit finds a theater by id, makes a folder under Database named after it and writes
' only that theater's countries, renumbered from 1; ReadCountryXmlSplit reads such a file back.
' Country names are at most 20 characters when read from either format.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml


Public Class Country

    ''' <summary>
    ''' ReadXML selects the XML file by replacing every ".dat" in the file name with ".xml". If the
    ''' chosen file is missing, the result is a one-element array holding a default Country, not
    ''' Nothing or an empty array.
    ''' </summary>
    Public Function LoadCountry(ByVal fName As String, ByRef ReadXML As Boolean) As DatabaseStructs.Country()
        ' Starts as a one-element array holding a default record (id 0, theaterId 0, name
        ' Nothing), which is what the caller gets when the chosen file does not exist.
        Dim countryList(0) As DatabaseStructs.Country

        If ReadXML = True Then
            ' With fName "C:\db\Country.dat" this gives "C:\db\Country.xml"; only the file-name
            ' part is changed, so a ".dat" inside a folder name stays as it is.
            fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
            If File.Exists(fName) Then countryList = ReadCountryXml(fName)
        Else
            If File.Exists(fName) Then countryList = ReadCountry(fName)
        End If
        Return countryList

    End Function

    ''' <summary>
    ''' Returns False only for a Nothing table and otherwise the writer's result. The ReadXml flag
    ''' picks XML over binary, with the same .dat-to-.xml renaming as LoadCountry. The binary path
    ''' writes exactly numCountry records, while the XML writer emits every element of CountryTable.
    ''' </summary>
    Public Function SaveCountryTable(ByVal CountryTable As DatabaseStructs.Country(), ByVal numCountry As Short, ByVal fName As String, ByRef ReadXml As Boolean) As Boolean
        Dim WriteToOk As Boolean = False

        If IsNothing(CountryTable) Then
            Return False
        Else
            If ReadXml = True Then
                fName = IO.Path.Combine(IO.Path.GetDirectoryName(fName), IO.Path.GetFileName(fName).Replace(".dat", ".xml"))
                WriteToOk = WriteCountryXml(CountryTable, numCountry, fName)
            Else
                WriteToOk = WriteCountry(CountryTable, numCountry, fName)
            End If
        End If
        Return WriteToOk
    End Function

    ''' <summary>
    ''' Returns False when the table is Nothing or no theater has TheaterId, and True once the
    ''' theater is found. The function has no As clause, so its result is an Object holding the
    ''' Boolean. TheaterTable must not be Nothing, since its Length is read before any check.
    ''' </summary>
    Public Function SaveCountrySplit(ByVal CountryTable As DatabaseStructs.Country(), ByVal TheaterTable As DatabaseStructs.Theater(), ByVal ProgramDir As String, ByVal TheaterId As Integer)
        Dim theatername As String
        Dim ThName As String
        Dim fName As String
        Dim theaterarray As Integer = -1
        If CountryTable Is Nothing Then Return False

        ProgramDir += "\Database\"
        ' Linear search; the first theater whose id matches wins.
        For i = 0 To TheaterTable.Length - 1
            If TheaterTable(i).id = TheaterId Then
                theaterarray = i
                Exit For
            End If
        Next

        If theaterarray >= 0 And theaterarray < TheaterTable.Length Then
            theatername = Trim(New String(TheaterTable(theaterarray).name))
            ThName = ProgramDir & theatername
            ' Theater names come from fixed-width char arrays and can carry null padding, which
            ' would otherwise end up in the folder name; "Korea" plus nulls gives
            ' ...\Database\Korea.
            ThName = ThName.Replace(vbNullChar, "")
            ThName = Trim(ThName)
            If Not Directory.Exists(ThName) Then
                ' Try to create the directory.
                Dim di As DirectoryInfo = Directory.CreateDirectory(ThName)
            End If
            If Directory.Exists(ThName) Then
                ' The file is always named Countries.xml, so each save replaces the previous one
                ' for that theater.
                fName = ThName + "\Countries.xml"
                Call WriteCountryXmlSplit(CountryTable, fName, TheaterId, theatername)
            End If
        Else
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Binary layout: a 2-byte count, then per record a 2-byte id, 20 bytes of name and a 2-byte
    ''' theater id, 24 bytes each, in BitConverter's machine byte order. For count 3 the records
    ''' take 2 + 3 × 24 = 74 bytes. A count of 0 gives an empty array.
    ''' </summary>
    Private Function ReadCountry(ByVal CountryFile As String) As DatabaseStructs.Country()

        If (Not File.Exists(CountryFile)) Then Return Nothing

        Dim data As FileStream
        data = New FileStream(CountryFile, FileMode.Open, FileAccess.Read)

        ' The whole file is read into one buffer, and the records are then decoded by moving
        ' address forward through it.
        Dim chunk(CType(data.Length, Integer)) As Byte
        data.Read(chunk, 0, CType(data.Length, Integer))
        data.Close()
        Dim countryItemCount As Short
        Dim address As Integer = 0

        countryItemCount = BitConverter.ToInt16(chunk, address)
        address += 2

        Dim countries((countryItemCount) - 1) As DatabaseStructs.Country

        For i = 0 To (countryItemCount) - 1
            Dim m As New DatabaseStructs.Country
            m.id = BitConverter.ToInt16(chunk, address)
            address += 2
            Array.Resize(m.name, 20)
            ' Decodes with the system ANSI code page; trailing null padding stays in the name.
            ' This assignment replaces the array sized by the resize above.
            m.name = System.Text.Encoding.Default.GetString(chunk, address, 20)
            address += 20
            m.theaterId = BitConverter.ToInt16(chunk, address)
            address += 2
            countries(i) = m
        Next
        Return countries
    End Function


    ''' <summary>
    ''' Writes the first numCountry records of CountryTable in the layout ReadCountry expects and
    ''' returns True once written; CountryTable must hold at least numCountry entries.
    ''' </summary>
    Private Function WriteCountry(ByVal CountryTable As DatabaseStructs.Country(), ByVal numCountry As Short, ByVal fName As String) As Boolean

        Dim fileSize As Int32 = 0
        For i = 0 To numCountry
            fileSize += 2
            fileSize += 20
            fileSize += 2
        Next
        Dim chunk(fileSize) As Byte
        Dim address As Int32 = 0

        ' The header count is numCountry, so ReadCountry builds an array of exactly that many
        ' records.
        Array.Copy(BitConverter.GetBytes(numCountry), 0, chunk, 0, 2)
        address += 2
        For i = 0 To numCountry - 1
            Array.Copy(BitConverter.GetBytes(CountryTable(i).id), 0, chunk, address, 2)
            address += 2

            Dim bite() As Byte = Nothing
            Array.Resize(bite, 20)
            ' A shorter name, as read from the XML file, is padded with null chars to 20 first.
            ' It is encoded with the system ANSI code page, as ReadCountry decodes it.
            If New String(CountryTable(i).name).Length < 20 Then Array.Resize(CountryTable(i).name, 20)
            ' The resize above works on the array element itself, so the caller's record keeps the
            ' padded name. Only the first 20 encoded bytes are kept, so longer names are cut.
            Dim nameBytes() As Byte = Encoding.Default.GetBytes(CountryTable(i).name)
            For j = 0 To 19
                bite(j) = nameBytes(j)
            Next
            Array.Copy(bite, 0, chunk, address, 20)
            address += 20

            Array.Copy(BitConverter.GetBytes(CountryTable(i).theaterId), 0, chunk, address, 2)
            address += 2
        Next
        ' FileMode.Create replaces any existing file.
        Dim data As New FileStream(fName, FileMode.Create, FileAccess.Write)
        data.Write(chunk, 0, chunk.Length)
        data.Close()
        data.Dispose()
        Return True
    End Function


    ''' <summary>
    ''' Streams elements shaped like Countries, Country (with a Num attribute), then Id, Name and
    ''' TheaterId. Each Country start tag grows the array by one, and each later Id, Name or
    ''' TheaterId fills the last record. The result is an empty array when no Country element
    ''' appears; an Id, Name or TheaterId before the first Country would index -1 and throw.
    ''' </summary>
    Private Function ReadCountryXml(ByVal CountryFile As String) As DatabaseStructs.Country()


        Dim i As Integer

        If (Not File.Exists(CountryFile)) Then Return Nothing

        Dim countries(-1) As DatabaseStructs.Country

        Dim DataVal As String
        Dim xmlName As String

        Using reader As XmlReader = XmlReader.Create(CountryFile)

            With reader
                Do While .Read
                    If .IsStartElement Then
                        If reader.Name <> "Countries" Then
                            If reader.Name = "Country" Then
                                Dim g As Integer = reader.Item("Num")
                                i += 1

                                Array.Resize(countries, i)
                            End If
                        End If
                    End If

                    If reader.NodeType = XmlNodeType.Element Then
                        Dim ElementName As String = reader.Name
                        ' Steps onto the element's content to take its text. For a container such
                        ' as Country, the next node is the indenting whitespace, which holds a
                        ' line break and so yields an empty DataVal.
                        reader.Read()
                        DataVal = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(Environment.NewLine), "", reader.Value)

                        ' Non-numeric ids are skipped, leaving the field at 0.
                        If ElementName = "Id" AndAlso IsNumeric(DataVal) Then
                            countries(i - 1).id = CType(DataVal, Short)
                        End If

                        If ElementName = "Name" Then
                            xmlName = Trim(DataVal)
                            ' Names longer than 20 characters are cut to the first 20, the width
                            ' of the binary field.
                            If xmlName.Length <= 20 Then
                                countries(i - 1).name = xmlName
                            Else
                                countries(i - 1).name = Mid(xmlName, 1, 20)
                            End If
                        End If

                        If ElementName = "TheaterId" AndAlso IsNumeric(DataVal) Then
                            countries(i - 1).theaterId = CType(DataVal, Short)
                        End If

                    End If
                Loop
            End With

        End Using

        Return countries
    End Function


    ''' <summary>
    ''' Writes every element of CountryTable, with Num set to the array index and the original Id
    ''' and TheaterId. Returns False for a Nothing table and True otherwise. The function has no As
    ''' clause, so the result is an Object holding the Boolean.
    ''' </summary>
    Private Function WriteCountryXml(ByVal CountryTable As DatabaseStructs.Country(), ByVal numCountries As Short, ByVal fName As String)

        If IsNothing(CountryTable) Then Return False

        ' An existing file is deleted first, so the writer starts from an empty file.
        If (File.Exists(fName)) Then
            File.Delete(fName)
        End If

        If (Not File.Exists(fName)) Then

            Dim xmlName As String

            Dim settings As New XmlWriterSettings
            settings.Indent = True
            settings.IndentChars = ("    ")
            Dim writer As XmlWriter = XmlWriter.Create(fName, settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("Countries")
            Dim ci = New CultureInfo("en-US", False)
            Dim nfi = ci.NumberFormat

            For i = 0 To CountryTable.Length - 1
                xmlName = New String(CountryTable(i).name)
                ' Null padding from the fixed-width array becomes spaces and is then trimmed away,
                ' so "Korea" plus nulls is written as Korea.
                xmlName = xmlName.Replace(Chr(0), " "c)
                xmlName = Trim(xmlName)

                ' A blank name is written as a single space rather than as an empty string.
                If xmlName = String.Empty Then
                    xmlName = " "
                End If

                writer.WriteStartElement("Country")
                writer.WriteAttributeString("Num", CType(i, String))
                writer.WriteElementString("Id", CountryTable(i).id.ToString)
                writer.WriteElementString("Name", xmlName)
                writer.WriteElementString("TheaterId", CountryTable(i).theaterId.ToString)
                writer.WriteEndElement()
            Next

            writer.WriteEndDocument()
            writer.Close()
            writer = Nothing

            ' After the writer is closed, a line break is appended so the file ends with a
            ' newline.
            Using sw As StreamWriter = File.AppendText(fName)
                sw.WriteLine("")
            End Using

        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads a file made by WriteCountryXmlSplit with the same streaming walk as ReadCountryXml. Id
    ''' goes to both id and XmlID, so each record carries its 1-based position in the theater file.
    ''' No TheaterId element is read, so theaterId stays 0.
    ''' </summary>
    Public Function ReadCountryXmlSplit(ByVal CountryFile As String) As DatabaseStructs.Country()

        Dim i As Integer

        If (Not File.Exists(CountryFile)) Then Return Nothing

        Dim countries(-1) As DatabaseStructs.Country

        Dim DataVal As String
        Dim xmlName As String

        Using reader As XmlReader = XmlReader.Create(CountryFile)

            With reader
                Do While .Read
                    If .IsStartElement Then
                        If reader.Name <> "Countries" Then
                            If reader.Name = "Country" Then
                                Dim g As Integer = reader.Item("Num")
                                i += 1

                                Array.Resize(countries, i)
                            End If
                        End If
                    End If

                    If reader.NodeType = XmlNodeType.Element Then
                        Dim ElementName As String = reader.Name
                        reader.Read()
                        DataVal = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(Environment.NewLine), "", reader.Value)

                        If ElementName = "Id" AndAlso IsNumeric(DataVal) Then
                            countries(i - 1).id = CType(DataVal, Short)
                            countries(i - 1).XmlID = CType(DataVal, Short)
                        End If

                        If ElementName = "Name" Then
                            xmlName = Trim(DataVal)
                            If xmlName.Length <= 20 Then
                                countries(i - 1).name = xmlName
                            Else
                                countries(i - 1).name = Mid(xmlName, 1, 20)
                            End If
                        End If

                    End If
                Loop
            End With

        End Using
        Return countries
    End Function

    ''' <summary>
    ''' Writes only the countries whose theaterId equals TheaterId, renumbered in table order: Num
    ''' counts from 0 and Id from 1, and the original id and theaterId are not written. For
    ''' theaterIds [2, 5, 2] and TheaterId 2, the first and third records become Num 0/Id 1 and Num
    ''' 1/Id 2.
    ''' </summary>
    Private Sub WriteCountryXmlSplit(ByVal CountryTable As DatabaseStructs.Country(), ByVal fName As String, ByVal TheaterId As Integer, ByVal TheaterName As String)

        If (File.Exists(fName)) Then
            File.Delete(fName)
        End If
        Dim xmlName As String
        ' xmlIndex starts at the Short default 0 and xmlCounter at 1; both advance only when a
        ' record is written.
        Dim xmlIndex As Short
        Dim xmlCounter As Short = 1


        If (Not File.Exists(fName)) Then

            Dim settings As New XmlWriterSettings
            settings.Indent = True
            settings.IndentChars = ("    ")
            Dim writer As XmlWriter = XmlWriter.Create(fName, settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("Countries")
            Dim ci = New CultureInfo("en-US", False)
            Dim nfi = ci.NumberFormat

            For i = 0 To CountryTable.Length - 1
                If TheaterId = CountryTable(i).theaterId Then
                    xmlName = New String(CountryTable(i).name)
                    xmlName = xmlName.Replace(Chr(0), " "c)
                    xmlName = Trim(xmlName)

                    If xmlName = String.Empty Then
                        xmlName = " "
                    End If

                    writer.WriteStartElement("Country")
                    writer.WriteAttributeString("Num", CType(CInt(xmlIndex), String))
                    writer.WriteElementString("Id", xmlCounter.ToString)
                    writer.WriteElementString("Name", xmlName)
                    writer.WriteEndElement()
                    xmlIndex += 1
                    xmlCounter += 1
                End If
            Next

            writer.WriteEndDocument()
            writer.Close()
            writer = Nothing

            Using sw As StreamWriter = File.AppendText(fName)
                sw.WriteLine("")
            End Using

        End If

    End Sub

End Class
