''' <summary>
''' Loads and saves an array of DatabaseStructs.Munition records as one Munition.xml file inside a
''' database folder. ReadMunition builds the file path and passes it to ReadMunitionXml, which
''' streams the XML and fills one record for each Munition element. SaveMunition checks its
''' arguments and calls Write_Munition, which deletes any existing file and rewrites it from
''' scratch. Both sides join folder and file name by plain concatenation, so DatabasePath must
''' already end with a path separator. The writer pads empty text fields with a single space, and
''' the reader trims every text field, so a padded field reads back as an empty string.
''' </summary>
Public Class Munition

    Public Function ReadMunition(ByVal DatabasePath As String) As DatabaseStructs.Munition()

        Dim MunitionFile As String
        ' No separator is inserted, so a path such as "C:\Data" without a trailing backslash gives
        ' "C:\DataMunition.xml".
        MunitionFile = DatabasePath & "Munition.xml"

        Return ReadMunitionXml(MunitionFile)


    End Function

    Public Sub SaveMunition(ByVal DataTable As DatabaseStructs.Munition(), ByVal DatabasePath As String)

        ' A Nothing array or an empty path writes nothing and leaves any existing file untouched.
        If DataTable IsNot Nothing AndAlso DatabasePath <> "" Then
            Write_Munition(DataTable, DatabasePath)
        End If

    End Sub

    Private Function ReadMunitionXml(ByVal MunitionFile As String) As DatabaseStructs.Munition()

        ' A missing file yields Nothing rather than an empty array, so callers must check for
        ' Nothing.
        If Not System.IO.File.Exists(MunitionFile) Then Return Nothing

        ' Starts as a zero-length array; Index counts the Munition elements seen so far, which
        ' makes Index - 1 the slot of the record being filled.
        Dim Temp(-1) As DatabaseStructs.Munition
        Dim Index As Integer


        'Read file
        Using reader As Xml.XmlReader = Xml.XmlReader.Create(MunitionFile)

            Dim LValue As String

            While reader.Read()
                If reader.IsStartElement() Then
                    'Data found

                    If reader.Name = "Munitions" Then
                        'Ignore

                    ElseIf reader.Name = "Munition" Then
                        Dim current As Integer
                        current = reader("Num")

                        ' Records are placed in document order; the Num attribute does not choose
                        ' the slot.
                        Index = Index + 1
                        ' Array.Resize keeps earlier entries. For example, the third Munition
                        ' element makes Index 3 and the array length 3, and its fields go into
                        ' Temp(2).
                        Array.Resize(Temp, Index)

                    End If
                End If

                ' Every element reaches this block, including Munitions and Munition. The extra
                ' Read moves to the next node, so for a leaf such as <Name>X</Name> the text node
                ' supplies the value. A field element met before the first Munition element would
                ' index slot -1.
                If reader.NodeType = Xml.XmlNodeType.Element Then

                    ' Read the tag name
                    Dim Lname As String = reader.Name
                    ' Read the tag value
                    reader.Read()
                    ' A node with no value, or one containing a line break, becomes "". This
                    ' covers the indentation whitespace after container elements.
                    LValue = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(Environment.NewLine), "", reader.Value)


                    ' Numeric fields are set only when the text parses as a number; otherwise they
                    ' keep their default value.
                    If Lname = "NatoOpfor" AndAlso IsNumeric(LValue) Then Temp(Index - 1).NatoOpfor = CInt(LValue)
                    If Lname = "WpnType" AndAlso IsNumeric(LValue) Then Temp(Index - 1).WpnType = CInt(LValue)

                    ' Text fields match by element name, so their order in the file does not
                    ' matter. Trimming turns the writer's single-space padding back into "".
                    If Lname = "Name" Then Temp(Index - 1).Name = Trim(LValue)
                    If Lname = "Country" Then Temp(Index - 1).Country = Trim(LValue)
                    If Lname = "Explanation" Then Temp(Index - 1).Explanation = Trim(LValue)
                    If Lname = "Explanation2" Then Temp(Index - 1).Explanation2 = Trim(LValue)
                    If Lname = "Translation" Then Temp(Index - 1).Translation = Trim(LValue)
                    If Lname = "Translation2" Then Temp(Index - 1).Translation2 = Trim(LValue)
                    If Lname = "Type" Then Temp(Index - 1).Type = Trim(LValue)
                    If Lname = "Weight" Then Temp(Index - 1).Weight = Trim(LValue)
                    If Lname = "Damage" Then Temp(Index - 1).Damage = Trim(LValue)
                    If Lname = "BlastRadius" Then Temp(Index - 1).BlastRadius = Trim(LValue)
                    If Lname = "Drag" Then Temp(Index - 1).Drag = Trim(LValue)
                    If Lname = "Warhead" Then Temp(Index - 1).Warhead = Trim(LValue)
                    If Lname = "Container" Then Temp(Index - 1).Container = Trim(LValue)
                    If Lname = "Fuse" Then Temp(Index - 1).Fuse = Trim(LValue)
                    If Lname = "Guidance" Then Temp(Index - 1).Guidance = Trim(LValue)
                    If Lname = "Targets" Then Temp(Index - 1).Targets = Trim(LValue)

                End If
            End While
        End Using


        Return Temp

    End Function

    Private Sub Write_Munition(ByVal DataTable As DatabaseStructs.Munition(), ByVal DatabasePath As String)

        Dim MunitionFile As String
        MunitionFile = DatabasePath & "Munition.xml"

        ' After deleting the old file, the existence check below passes, and the writer creates a
        ' fresh file instead of merging records.
        If System.IO.File.Exists(MunitionFile) Then System.IO.File.Delete(MunitionFile)


        If Not System.IO.File.Exists(MunitionFile) Then
            'Makes new XML file

            'Create new XmlWriterSettings
            Dim writerSettings As New System.Xml.XmlWriterSettings()
            'Set Settings
            writerSettings.Indent = True
            ' Child elements are indented with four spaces.
            writerSettings.IndentChars = "    "

            'Create New XMLWriter
            Dim writer As System.Xml.XmlWriter = System.Xml.XmlWriter.Create(MunitionFile, writerSettings)
            'Write start of Document
            writer.WriteStartDocument()
            'Write First Element

            writer.WriteStartElement("Munitions")

            Dim NatoOpfor As String
            Dim WpnType As String
            Dim Name As String
            Dim Country As String
            Dim Explanation As String
            Dim Translation As String
            Dim Explanation2 As String
            Dim Translation2 As String
            Dim Type As String
            Dim Weight As String
            Dim Damage As String
            Dim BlastRadius As String
            Dim Drag As String
            Dim Warhead As String
            Dim Container As String
            Dim Fuse As String
            Dim Guidance As String
            Dim Targets As String


            ' Num is written as the zero-based array position, so it always matches the order the
            ' reader uses.
            For i = 0 To DataTable.Length - 1

                writer.WriteStartElement("Munition")
                writer.WriteAttributeString("Num", i)
                NatoOpfor = DataTable(i).NatoOpfor
                ' An empty numeric value is written as -1.
                If NatoOpfor = "" Then NatoOpfor = -1
                writer.WriteElementString("NatoOpfor", NatoOpfor)
                WpnType = DataTable(i).WpnType
                If WpnType = "" Then WpnType = -1
                writer.WriteElementString("WpnType", WpnType)
                Name = DataTable(i).Name.ToString
                ' An empty text value is replaced with one space, so each field element carries a
                ' text node.
                If Name = "" Then Name = " "
                writer.WriteElementString("Name", Name)
                Country = DataTable(i).Country.ToString
                If Country = "" Then Country = " "
                writer.WriteElementString("Country", Country)
                Explanation = DataTable(i).Explanation.ToString
                If Explanation = "" Then Explanation = " "
                writer.WriteElementString("Explanation", Explanation)
                Translation = DataTable(i).Translation.ToString
                If Translation = "" Then Translation = " "
                writer.WriteElementString("Translation", Translation)
                Explanation2 = DataTable(i).Explanation2.ToString
                If Explanation2 = "" Then Explanation2 = " "
                writer.WriteElementString("Explanation2", Explanation2)
                Translation2 = DataTable(i).Translation2.ToString
                If Translation2 = "" Then Translation2 = " "
                writer.WriteElementString("Translation2", Translation2)
                Type = DataTable(i).Type.ToString
                If Type = "" Then Type = " "
                writer.WriteElementString("Type", Type)
                Weight = DataTable(i).Weight.ToString
                If Weight = "" Then Weight = " "
                writer.WriteElementString("Weight", Weight)
                Damage = DataTable(i).Damage.ToString
                If Damage = "" Then Damage = " "
                writer.WriteElementString("Damage", Damage)
                BlastRadius = DataTable(i).BlastRadius.ToString
                If BlastRadius = "" Then BlastRadius = " "
                writer.WriteElementString("BlastRadius", BlastRadius)
                Drag = DataTable(i).Drag.ToString
                If Drag = "" Then Drag = " "
                writer.WriteElementString("Drag", Drag)
                ' Container is written before Warhead; the reader matches by name, so this order
                ' is harmless.
                Container = DataTable(i).Container.ToString
                If Container = "" Then Container = " "
                writer.WriteElementString("Container", Container)
                Warhead = DataTable(i).Warhead.ToString
                If Warhead = "" Then Warhead = " "
                writer.WriteElementString("Warhead", Warhead)
                Fuse = DataTable(i).Fuse.ToString
                If Fuse = "" Then Fuse = " "
                writer.WriteElementString("Fuse", Fuse)
                Guidance = DataTable(i).Guidance.ToString
                If Guidance = "" Then Guidance = " "
                writer.WriteElementString("Guidance", Guidance)

                Targets = DataTable(i).Targets.ToString
                If Targets = "" Then Targets = " "
                writer.WriteElementString("Targets", Targets)

                ' Closes the current Munition element.
                writer.WriteEndElement()
            Next
            'Close Elements
            writer.WriteEndDocument()
            'Close Writer (This part writes the file to Disk)
            writer.Close()
            ' The writer was not wrapped in Using, so the explicit Close is what releases the file
            ' before it is reopened below.
            writer = Nothing

            ' The trailing line break is appended in a separate pass, because the XmlWriter must
            ' be closed before the file can be opened again.
            Using sw As System.IO.StreamWriter = System.IO.File.AppendText(MunitionFile)
                sw.WriteLine("")
            End Using

        End If


    End Sub


End Class
