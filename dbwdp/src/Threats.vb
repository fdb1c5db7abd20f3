' Loads and saves four threat tables, each an array of DatabaseStructs records kept in its own XML
' file under one database folder: ThreatsAaa.xml, ThreatsSamSys.xml, ThreatsSamMsl.xml and
' ThreatsRad.xml. Each public Read method joins the folder to a fixed file name and hands it to a
' private streaming parser. That parser grows the array by one slot per record element and fills
' fields by matching lowercased child element names. Each public Save method checks its arguments
' and calls a private writer, which builds the whole file as a .tmp sibling and then replaces the
' target with it. Element names written by a writer and lowercase names tested by its parser must
' stay paired, because the parser passes over any name it does not list.
Imports System.Environment
Imports System.Xml
''' <summary>
''' The class has no fields, so every method works only from its arguments and the files on disk,
''' and nothing is carried over from a read to a later save.
''' </summary>
Public Class Threats
#Region "Read Threat Methods"

    ''' <summary>
    ''' DatabasePath is joined to the file name by plain concatenation, so it must already end with
    ''' a folder separator: "db\" gives "db\ThreatsAaa.xml", while "db" would give
    ''' "dbThreatsAaa.xml". The result is Nothing when the file is absent and a zero-length array
    ''' when the file holds no AAA records, so callers must test for both.
    ''' </summary>
    Public Function ReadThreatAaa(ByVal DatabasePath As String) As DatabaseStructs.ThreatAaa()
        Dim ThreatFile As String = DatabasePath & "ThreatsAaa.xml"
        Return ReadThreatAaaXml(ThreatFile)
    End Function
    ''' <summary>
    ''' Uses the same trailing-separator rule as ReadThreatAaa and reads ThreatsSamSys.xml through
    ''' ReadThreatSamXml, which collects SAM elements into ThreatSamSys records.
    ''' </summary>
    Public Function ReadThreatSamSys(ByVal DatabasePath As String) As DatabaseStructs.ThreatSamSys()
        Dim ThreatFile As String = DatabasePath & "ThreatsSamSys.xml"
        Return ReadThreatSamXml(ThreatFile)
    End Function
    ''' <summary>
    ''' Uses the same path rule and reads ThreatsSamMsl.xml through ReadThreatMslXml, which collects
    ''' MSL elements into ThreatSamMsl records. It returns Nothing for a missing file, as the other
    ''' readers do.
    ''' </summary>
    Public Function ReadThreatSamMsl(ByVal DatabasePath As String) As DatabaseStructs.ThreatSamMsl()
        Dim ThreatFile As String = DatabasePath & "ThreatsSamMsl.xml"
        Return ReadThreatMslXml(ThreatFile)
    End Function
    ''' <summary>
    ''' Uses the same path rule and reads ThreatsRad.xml through ReadThreatRadXml, which collects
    ''' RAD elements into ThreatRad records.
    ''' </summary>
    Public Function ReadThreatRad(ByVal DatabasePath As String) As DatabaseStructs.ThreatRad()
        Dim ThreatFile As String = DatabasePath & "ThreatsRad.xml"
        Return ReadThreatRadXml(ThreatFile)
    End Function
#End Region

#Region "Save Open Threats Database"

    ''' <summary>
    ''' A Nothing table or an empty path returns before any file is touched, so the existing
    ''' ThreatsAaa.xml stays as it was. An empty but non-Nothing array passes both checks and
    ''' produces a file holding only an empty Threats root, which ReadThreatAaa later returns as a
    ''' zero-length array rather than Nothing.
    ''' </summary>
    Public Sub SaveThreatsAaa(ByVal DataTable As DatabaseStructs.ThreatAaa(), ByVal DatabasePath As String)
        If DataTable Is Nothing Then Exit Sub
        If DatabasePath = "" Then Exit Sub
        Write_Threat_AAA(DataTable, DatabasePath)
    End Sub

    ''' <summary>
    ''' Uses the same two guards as SaveThreatsAaa. The path still needs its trailing separator,
    ''' because Write_Threat_SamSys builds the file name by concatenation exactly as
    ''' ReadThreatSamSys does.
    ''' </summary>
    Public Sub SaveThreatsSamSys(ByVal DataTable As DatabaseStructs.ThreatSamSys(), ByVal DatabasePath As String)
        If DataTable Is Nothing Then Exit Sub
        If DatabasePath = "" Then Exit Sub
        Write_Threat_SamSys(DataTable, DatabasePath)
    End Sub

    ''' <summary>
    ''' Uses the same guards and hands off to Write_Threat_SamMsl. An empty array writes a root with
    ''' no MSL records rather than being skipped.
    ''' </summary>
    Public Sub SaveThreatsSamMsl(ByVal DataTable As DatabaseStructs.ThreatSamMsl(), ByVal DatabasePath As String)
        If DataTable Is Nothing Then Exit Sub
        If DatabasePath = "" Then Exit Sub
        Write_Threat_SamMsl(DataTable, DatabasePath)
    End Sub

    ''' <summary>
    ''' Uses the same guards and hands off to Write_Threat_Rad, which replaces ThreatsRad.xml
    ''' through a .tmp file.
    ''' </summary>
    Public Sub SaveThreatsRad(ByVal DataTable As DatabaseStructs.ThreatRad(), ByVal DatabasePath As String)
        If DataTable Is Nothing Then Exit Sub
        If DatabasePath = "" Then Exit Sub
        Write_Threat_Rad(DataTable, DatabasePath)
    End Sub
#End Region

#Region "Read Threats from Xml file"

    ''' <summary>
    ''' Streams the file with XmlReader instead of loading it whole, keeping a running count of
    ''' records in IndexNum. temp always has exactly IndexNum slots, and every field element writes
    ''' into the last one, temp(IndexNum - 1). Each field therefore lands in the most recent AAA
    ''' element seen before it.
    ''' </summary>
    Private Function ReadThreatAaaXml(ByVal ThreatFile As String) As DatabaseStructs.ThreatAaa()
        ' Read from Xml database file
        Dim IndexNum As Integer
        ' Holds the text of the node that follows the current element's start tag, and is
        ' reassigned for every element the loop reaches.
        Dim ValueString As String

        ' A missing file returns Nothing, which is distinct from the zero-length array returned
        ' for a file that exists but contains no AAA records.
        If Not IO.File.Exists(ThreatFile) Then
            Return Nothing
        End If
        ' Declaring the upper bound as -1 makes temp a zero-length array rather than Nothing. A
        ' file with only the Threats root therefore returns this empty array.
        Dim temp(-1) As DatabaseStructs.ThreatAaa ' Threat Structure Database copy
        ' Using disposes the reader and releases the file even if a CInt conversion below throws
        ' partway through the document.
        Using reader As XmlReader = XmlReader.Create(ThreatFile)
            Do While reader.Read()

                ' Only detect start elements.
                If reader.IsStartElement Then
                    ' IsStartElement first moves the reader past whitespace and comments to the
                    ' next content node, so reader.Name here and the NodeType test below both look
                    ' at that node. Only the AAA element grows the table; Threats is listed so
                    ' that the root element falls through and does nothing.
                    Select Case reader.Name
                        Case "Threats"
                        ' Array.Resize copies the existing records into a new array one slot
                        ' longer, so loading n records makes n copies. CInt on the Num attribute
                        ' throws on a non-numeric value, but the record's slot comes from
                        ' IndexNum, the document order, not from Num. Example: the third AAA
                        ' element raises IndexNum to 3 and temp to three slots, and its fields
                        ' then fill temp(2).
                        Case "AAA"
                            ' Read the Document ID number attribute
                            Dim DocNum As Integer = CInt(reader("Num"))
                            ' Increment the Document Index
                            IndexNum += 1
                            ' Resize the table by one
                            Array.Resize(temp, IndexNum)
                    End Select
                End If
                ' Every element, including Threats and AAA themselves, reaches this block. One
                ' Read steps onto the node after the start tag: for a field element this is its
                ' text, and for Threats or AAA it is the whitespace that follows. Neither of those
                ' names matches a field, so nothing is stored for them, and the outer loop's next
                ' Read carries on from wherever this step left the reader.
                If reader.NodeType = XmlNodeType.Element Then
                    ' LCase makes the match case-insensitive, so the mixed-case names
                    ' Write_Threat_AAA writes, such as RwrFileAcq, match the lowercase literals
                    ' below.
                    Dim ElementName As String = LCase(reader.Name)
                    reader.Read()
                    ' Empty content, or content containing the NewLine sequence, is taken as
                    ' empty; any other text is kept and trimmed field by field below. Example: the
                    ' single space Write_Threat_AAA writes for an empty field passes this test as
                    ' " ", and Trim then turns it back into an empty string.
                    ValueString = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(NewLine), "", reader.Value)
                    ' NatoOpfor is converted only when IsNumeric accepts the text, so an empty or
                    ' non-numeric value leaves the record's existing value. The -1 the writer
                    ' stores in place of an empty value reads back as the number -1.
                    If ElementName = "natoopfor" AndAlso IsNumeric(ValueString) Then temp(IndexNum - 1).NatoOpfor = CInt(ValueString)
                    ' Each test is independent and the names differ, so an element sets at most
                    ' one field. If the same name appears twice in one record, the later value
                    ' replaces the earlier one, and names not listed here are passed over.
                    If ElementName = "name" Then temp(IndexNum - 1).Name = Trim(ValueString)
                    If ElementName = "code" Then temp(IndexNum - 1).Code = Trim(ValueString)
                    If ElementName = "country" Then temp(IndexNum - 1).Country = Trim(ValueString)
                    If ElementName = "operational" Then temp(IndexNum - 1).Operational = Trim(ValueString)
                    If ElementName = "natoname" Then temp(IndexNum - 1).NatoName = Trim(ValueString)
                    If ElementName = "infalcon" Then temp(IndexNum - 1).InFalcon = Trim(ValueString)
                    If ElementName = "type" Then temp(IndexNum - 1).Type = Trim(ValueString)
                    If ElementName = "missile" Then temp(IndexNum - 1).Missile = Trim(ValueString)
                    If ElementName = "guidance" Then temp(IndexNum - 1).Guidance = Trim(ValueString)
                    If ElementName = "radarname" Then temp(IndexNum - 1).RadarName = Trim(ValueString)
                    If ElementName = "minalt" Then temp(IndexNum - 1).MinAlt = Trim(ValueString)
                    If ElementName = "maxalt" Then temp(IndexNum - 1).MaxAlt = Trim(ValueString)
                    If ElementName = "minrange" Then temp(IndexNum - 1).MinRange = Trim(ValueString)
                    If ElementName = "maxrange" Then temp(IndexNum - 1).MaxRange = Trim(ValueString)
                    If ElementName = "rateoffire" Then temp(IndexNum - 1).RateOfFire = Trim(ValueString)
                    If ElementName = "barrels" Then temp(IndexNum - 1).Barrels = Trim(ValueString)
                    If ElementName = "caliber" Then temp(IndexNum - 1).Caliber = Trim(ValueString)
                    If ElementName = "rwrsymbol" Then temp(IndexNum - 1).RwrSymbol = Trim(ValueString)
                    If ElementName = "rwrfile" Then temp(IndexNum - 1).RwrFile = Trim(ValueString)
                    ' rwrfileacq is matched here and in the RAD parser, but the MSL parser has no
                    ' such field.
                    If ElementName = "rwrfileacq" Then temp(IndexNum - 1).RwrFileAcq = Trim(ValueString)
                    If ElementName = "note" Then temp(IndexNum - 1).Note = Trim(ValueString)
                End If
            Loop
        End Using
        ' Records come back in file order, which is the array order in which the writer saved
        ' them.
        Return temp
    End Function

    ''' <summary>
    ''' Follows the same streaming scheme as ReadThreatAaaXml, with SAM as the record element and a
    ''' wider set of fields. temp keeps exactly one slot per SAM element seen so far.
    ''' </summary>
    Private Function ReadThreatSamXml(ByVal ThreatFile As String) As DatabaseStructs.ThreatSamSys()
        ' Read from Xml database file
        Dim IndexNum As Integer
        Dim ValueString As String

        ' Returns Nothing for a missing file and a zero-length array for a file with no SAM
        ' elements.
        If Not IO.File.Exists(ThreatFile) Then
            Return Nothing
        End If
        Dim temp(-1) As DatabaseStructs.ThreatSamSys ' Threat Structure Database copy
        Using reader As XmlReader = XmlReader.Create(ThreatFile)
            Do While reader.Read()

                ' Only detect start elements.
                If reader.IsStartElement Then
                    ' Only a SAM element grows the table. Child elements that follow it, up to the
                    ' next SAM element, are all written into that same last record, because
                    ' matching goes by name and not by nesting.
                    Select Case reader.Name
                        Case "Threats"
                        ' As in the AAA parser, a non-numeric Num throws, and the slot index comes
                        ' from the count of SAM elements, not from Num. Example: the first SAM
                        ' element makes IndexNum 1 and fills temp(0).
                        Case "SAM"
                            ' Read the Document ID number attribute
                            Dim DocNum As Integer = CInt(reader("Num"))
                            ' Increment the Document Index
                            IndexNum += 1
                            ' Resize the table by one
                            Array.Resize(temp, IndexNum)
                    End Select
                End If
                ' One Read moves onto the content node after the start tag. Container elements
                ' match no field name, so their whitespace content is read and then set aside.
                If reader.NodeType = XmlNodeType.Element Then
                    Dim ElementName As String = LCase(reader.Name)
                    reader.Read()
                    ValueString = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(NewLine), "", reader.Value)
                    ' The IsNumeric guard keeps an empty or non-numeric NatoOpfor from reaching
                    ' CInt, so such a value leaves the record's existing number.
                    If ElementName = "natoopfor" AndAlso IsNumeric(ValueString) Then temp(IndexNum - 1).NatoOpfor = CInt(ValueString)
                    If ElementName = "name" Then temp(IndexNum - 1).Name = Trim(ValueString)
                    If ElementName = "code" Then temp(IndexNum - 1).Code = Trim(ValueString)
                    If ElementName = "country" Then temp(IndexNum - 1).Country = Trim(ValueString)
                    If ElementName = "operational" Then temp(IndexNum - 1).Operational = Trim(ValueString)
                    If ElementName = "natoname" Then temp(IndexNum - 1).NatoName = Trim(ValueString)
                    If ElementName = "infalcon" Then temp(IndexNum - 1).InFalcon = Trim(ValueString)
                    If ElementName = "type" Then temp(IndexNum - 1).Type = Trim(ValueString)
                    If ElementName = "missile" Then temp(IndexNum - 1).Missile = Trim(ValueString)
                    If ElementName = "launcher" Then temp(IndexNum - 1).Launcher = Trim(ValueString)
                    If ElementName = "guidance" Then temp(IndexNum - 1).Guidance = Trim(ValueString)
                    If ElementName = "searchradar" Then temp(IndexNum - 1).SearchRadar = Trim(ValueString)
                    If ElementName = "searchradarsymbol" Then temp(IndexNum - 1).SearchRadarSymbol = Trim(ValueString)
                    If ElementName = "searchradarfile" Then temp(IndexNum - 1).SearchRadarFile = Trim(ValueString)
                    If ElementName = "heightradar" Then temp(IndexNum - 1).HeightRadar = Trim(ValueString)
                    If ElementName = "iffradar" Then temp(IndexNum - 1).IffRadar = Trim(ValueString)
                    If ElementName = "acqradar" Then temp(IndexNum - 1).AcqRadar = Trim(ValueString)
                    If ElementName = "acqradarsymbol" Then temp(IndexNum - 1).AcqRadarSymbol = Trim(ValueString)
                    If ElementName = "acqradarfile" Then temp(IndexNum - 1).AcqRadarFile = Trim(ValueString)
                    ' Several XML names differ from the struct fields they fill. The
                    ' firecontrolradar names fill FireContRadar, FireContRadarSymbol and
                    ' FireContRadarFile, readytofire fills ReadytoFire, engagetargets fills
                    ' EngageTgts and missilespertarget fills MslPerTgt. Write_Threat_SamSys writes
                    ' the long forms, so renaming either side requires changing the other.
                    If ElementName = "firecontrolradar" Then temp(IndexNum - 1).FireContRadar = Trim(ValueString)
                    If ElementName = "firecontrolradarsymbol" Then temp(IndexNum - 1).FireContRadarSymbol = Trim(ValueString)
                    If ElementName = "firecontrolradarfile" Then temp(IndexNum - 1).FireContRadarFile = Trim(ValueString)
                    If ElementName = "fireonmove" Then temp(IndexNum - 1).FireOnMove = Trim(ValueString)
                    If ElementName = "minalt" Then temp(IndexNum - 1).MinAlt = Trim(ValueString)
                    If ElementName = "maxalt" Then temp(IndexNum - 1).MaxAlt = Trim(ValueString)
                    If ElementName = "minrange" Then temp(IndexNum - 1).MinRange = Trim(ValueString)
                    If ElementName = "maxrange" Then temp(IndexNum - 1).MaxRange = Trim(ValueString)
                    If ElementName = "readytofire" Then temp(IndexNum - 1).ReadytoFire = Trim(ValueString)
                    If ElementName = "reloadtime" Then temp(IndexNum - 1).ReloadTime = Trim(ValueString)
                    If ElementName = "engagetargets" Then temp(IndexNum - 1).EngageTgts = Trim(ValueString)
                    If ElementName = "missilespertarget" Then temp(IndexNum - 1).MslPerTgt = Trim(ValueString)
                    If ElementName = "note" Then temp(IndexNum - 1).Note = Trim(ValueString)
                End If
            Loop
        End Using
        ' Returns the records in document order, each holding the trimmed values of the field
        ' elements that followed its SAM element.
        Return temp
    End Function

    ''' <summary>
    ''' Follows the same streaming scheme as ReadThreatAaaXml, collecting MSL elements into
    ''' ThreatSamMsl records. Its field set adds missile data and has no rwrfileacq.
    ''' </summary>
    Private Function ReadThreatMslXml(ByVal ThreatFile As String) As DatabaseStructs.ThreatSamMsl()
        ' Read from Xml database file
        Dim IndexNum As Integer
        Dim ValueString As String

        ' Returns Nothing for a missing file and a zero-length array when the file has no MSL
        ' elements.
        If Not IO.File.Exists(ThreatFile) Then
            Return Nothing
        End If
        Dim temp(-1) As DatabaseStructs.ThreatSamMsl ' Threat Structure Database copy
        Using reader As XmlReader = XmlReader.Create(ThreatFile)
            Do While reader.Read()

                ' Only detect start elements.
                If reader.IsStartElement Then
                    Select Case reader.Name
                        Case "Threats"
                        ' Only MSL grows the table. CInt on Num throws on non-numeric text, and
                        ' the slot is taken from IndexNum, so the second MSL element fills
                        ' temp(1).
                        Case "MSL"
                            ' Read the Document ID number attribute
                            Dim DocNum As Integer = CInt(reader("Num"))
                            ' Increment the Document Index
                            IndexNum += 1
                            ' Resize the table by one
                            Array.Resize(temp, IndexNum)
                    End Select
                End If
                If reader.NodeType = XmlNodeType.Element Then
                    Dim ElementName As String = LCase(reader.Name)
                    reader.Read()
                    ' Uses the same emptiness rule as the other parsers: a written single space
                    ' reads back as "" after Trim.
                    ValueString = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(NewLine), "", reader.Value)
                    ' NatoOpfor is the only field parsed with a numeric guard; empty or
                    ' non-numeric text leaves the existing value.
                    If ElementName = "natoopfor" AndAlso IsNumeric(ValueString) Then temp(IndexNum - 1).NatoOpfor = CInt(ValueString)
                    If ElementName = "name" Then temp(IndexNum - 1).Name = Trim(ValueString)
                    If ElementName = "code" Then temp(IndexNum - 1).Code = Trim(ValueString)
                    If ElementName = "country" Then temp(IndexNum - 1).Country = Trim(ValueString)
                    If ElementName = "operational" Then temp(IndexNum - 1).Operational = Trim(ValueString)
                    If ElementName = "natoname" Then temp(IndexNum - 1).NatoName = Trim(ValueString)
                    If ElementName = "infalcon" Then temp(IndexNum - 1).InFalcon = Trim(ValueString)
                    If ElementName = "guidance" Then temp(IndexNum - 1).Guidance = Trim(ValueString)
                    If ElementName = "type" Then temp(IndexNum - 1).Type = Trim(ValueString)
                    If ElementName = "radarname" Then temp(IndexNum - 1).RadarName = Trim(ValueString)
                    ' Stages, BoostTime, Length, Weight and the later performance values are
                    ' assigned the trimmed text directly, with no IsNumeric guard like the one on
                    ' NatoOpfor.
                    If ElementName = "stages" Then temp(IndexNum - 1).Stages = Trim(ValueString)
                    If ElementName = "boosttime" Then temp(IndexNum - 1).BoostTime = Trim(ValueString)
                    If ElementName = "length" Then temp(IndexNum - 1).Length = Trim(ValueString)
                    If ElementName = "weight" Then temp(IndexNum - 1).Weight = Trim(ValueString)
                    If ElementName = "minalt" Then temp(IndexNum - 1).MinAlt = Trim(ValueString)
                    If ElementName = "maxalt" Then temp(IndexNum - 1).MaxAlt = Trim(ValueString)
                    If ElementName = "minrange" Then temp(IndexNum - 1).MinRange = Trim(ValueString)
                    If ElementName = "maxrange" Then temp(IndexNum - 1).MaxRange = Trim(ValueString)
                    If ElementName = "maxtgtspeed" Then temp(IndexNum - 1).MaxTgtSpeed = Trim(ValueString)
                    If ElementName = "speed" Then temp(IndexNum - 1).Speed = Trim(ValueString)
                    If ElementName = "maxg" Then temp(IndexNum - 1).MaxG = Trim(ValueString)
                    If ElementName = "warhead" Then temp(IndexNum - 1).Warhead = Trim(ValueString)
                    If ElementName = "lethalradius" Then temp(IndexNum - 1).LethalRadius = Trim(ValueString)
                    If ElementName = "fuse" Then temp(IndexNum - 1).Fuse = Trim(ValueString)
                    If ElementName = "rwrsymbol" Then temp(IndexNum - 1).RwrSymbol = Trim(ValueString)
                    If ElementName = "rwrfile" Then temp(IndexNum - 1).RwrFile = Trim(ValueString)
                    If ElementName = "note" Then temp(IndexNum - 1).Note = Trim(ValueString)
                End If
            Loop
        End Using
        ' Returns the MSL records in file order, matching the array order Write_Threat_SamMsl
        ' used.
        Return temp
    End Function

    ''' <summary>
    ''' Follows the same streaming scheme as ReadThreatAaaXml, collecting RAD elements into
    ''' ThreatRad records, and it reads rwrfileacq as the AAA parser does.
    ''' </summary>
    Private Function ReadThreatRadXml(ByVal ThreatFile As String) As DatabaseStructs.ThreatRad()
        ' Read from Xml database file
        Dim IndexNum As Integer
        Dim ValueString As String

        ' Returns Nothing for a missing file and a zero-length array when the file has no RAD
        ' elements.
        If Not IO.File.Exists(ThreatFile) Then
            Return Nothing
        End If
        Dim temp(-1) As DatabaseStructs.ThreatRad ' Threat Structure Database copy
        Using reader As XmlReader = XmlReader.Create(ThreatFile)
            Do While reader.Read()

                ' Only detect start elements.
                If reader.IsStartElement Then
                    Select Case reader.Name
                        Case "Threats"
                        ' Only RAD grows the table. A non-numeric Num throws, and the slot still
                        ' comes from the running count, so the fourth RAD element fills temp(3).
                        Case "RAD"
                            ' Read the Document ID number attribute
                            Dim DocNum As Integer = CInt(reader("Num"))
                            ' Increment the Document Index
                            IndexNum += 1
                            ' Resize the table by one
                            Array.Resize(temp, IndexNum)
                    End Select
                End If
                If reader.NodeType = XmlNodeType.Element Then
                    Dim ElementName As String = LCase(reader.Name)
                    reader.Read()
                    ' Empty content, or content containing NewLine, becomes ""; otherwise the text
                    ' is trimmed per field below.
                    ValueString = If(String.IsNullOrEmpty(reader.Value) OrElse reader.Value.Contains(NewLine), "", reader.Value)
                    ' The IsNumeric guard leaves the existing NatoOpfor value when the text is
                    ' empty or non-numeric.
                    If ElementName = "natoopfor" AndAlso IsNumeric(ValueString) Then temp(IndexNum - 1).NatoOpfor = CInt(ValueString)
                    If ElementName = "name" Then temp(IndexNum - 1).Name = Trim(ValueString)
                    If ElementName = "code" Then temp(IndexNum - 1).Code = Trim(ValueString)
                    If ElementName = "country" Then temp(IndexNum - 1).Country = Trim(ValueString)
                    If ElementName = "operational" Then temp(IndexNum - 1).Operational = Trim(ValueString)
                    If ElementName = "natoname" Then temp(IndexNum - 1).NatoName = Trim(ValueString)
                    If ElementName = "infalcon" Then temp(IndexNum - 1).InFalcon = Trim(ValueString)
                    If ElementName = "type" Then temp(IndexNum - 1).Type = Trim(ValueString)
                    If ElementName = "mounted" Then temp(IndexNum - 1).Mounted = Trim(ValueString)
                    If ElementName = "radartype" Then temp(IndexNum - 1).RadarType = Trim(ValueString)
                    If ElementName = "power" Then temp(IndexNum - 1).Power = Trim(ValueString)
                    If ElementName = "band" Then temp(IndexNum - 1).Band = Trim(ValueString)
                    If ElementName = "frequency" Then temp(IndexNum - 1).Frequency = Trim(ValueString)
                    If ElementName = "usedby" Then temp(IndexNum - 1).UsedBy = Trim(ValueString)
                    ' tracktargets and engagetargets fill TrackTgts and EngageTgts, and
                    ' maxdetectionrange and maxtrackingrange fill MaxDetRange and MaxTrkRange.
                    ' These pairings match the longer element names Write_Threat_Rad writes.
                    If ElementName = "tracktargets" Then temp(IndexNum - 1).TrackTgts = Trim(ValueString)
                    If ElementName = "engagetargets" Then temp(IndexNum - 1).EngageTgts = Trim(ValueString)
                    If ElementName = "iff" Then temp(IndexNum - 1).IFF = Trim(ValueString)
                    If ElementName = "minalt" Then temp(IndexNum - 1).MinAlt = Trim(ValueString)
                    If ElementName = "maxalt" Then temp(IndexNum - 1).MaxAlt = Trim(ValueString)
                    If ElementName = "minrange" Then temp(IndexNum - 1).MinRange = Trim(ValueString)
                    If ElementName = "maxdetectionrange" Then temp(IndexNum - 1).MaxDetRange = Trim(ValueString)
                    If ElementName = "maxtrackingrange" Then temp(IndexNum - 1).MaxTrkRange = Trim(ValueString)
                    If ElementName = "rotation" Then temp(IndexNum - 1).Rotation = Trim(ValueString)
                    If ElementName = "rwrsymbol" Then temp(IndexNum - 1).RwrSymbol = Trim(ValueString)
                    If ElementName = "rwrfile" Then temp(IndexNum - 1).RwrFile = Trim(ValueString)
                    If ElementName = "rwrfileacq" Then temp(IndexNum - 1).RwrFileAcq = Trim(ValueString)
                    If ElementName = "note" Then temp(IndexNum - 1).Note = Trim(ValueString)
                End If
            Loop
        End Using
        ' Returns the RAD records in the order their elements appear in the file.
        Return temp
    End Function

#End Region

#Region "Write Threat Methods"

    ''' <summary>
    ''' Writes the AAA table to ThreatsAaa.xml, building a complete temporary file first. The
    ''' existing file is touched only after the temporary file is closed, so an exception while
    ''' writing records leaves it as it was.
    ''' </summary>
    Private Sub Write_Threat_AAA(ByVal DataTable() As DatabaseStructs.ThreatAaa, ByVal DatabasePath As String)
        ' The file name is built by the same concatenation ReadThreatAaa uses, so the file written
        ' here is the one that method reads back.
        Dim ThreatFile As String = DatabasePath & "ThreatsAaa.xml"

        ' The temp file sits beside the target in the same folder. A .tmp left by an earlier
        ' failed save is removed first, so XmlWriter starts from an empty file.
        Dim tempFile As String = ThreatFile & ".tmp"
        If IO.File.Exists(tempFile) = True Then
            IO.File.Delete(tempFile)
        End If

        If IO.File.Exists(tempFile) = False Then

            ' Indentation puts each element on its own line in four-space steps, so the whitespace
            ' between elements forms separate nodes that the parser reads and then sets aside.
            Dim DocVar As New XmlWriterSettings
            DocVar.Indent = True
            DocVar.IndentChars = "    " '(space character)"

            ' XmlWriter.Create opens the temp file for writing, and the Try below closes it
            ' however the record loop ends.
            Dim writer As XmlWriter = XmlWriter.Create(tempFile, DocVar)
            Try
                ' WriteStartDocument emits the XML declaration, and Threats is the single root
                ' that holds every AAA element.
                writer.WriteStartDocument()
                writer.WriteStartElement("Threats")

                ' There is one string buffer per field, reused across records. Each buffer is
                ' reassigned before it is written, so no value carries over from one record to the
                ' next.
                Dim NatoOpforloop, Nameloop, Codeloop, Countryloop, Operationalloop, NatoNameloop, InFalconloop, Typeloop, Missileloop, Guidanceloop, RadarNameloop, MinAltloop, MaxAltloop, MinRangeloop, MaxRangeloop, RateOfFireloop, Barrelsloop, Caliberloop, RwrSymbolloop, RwrFileloop As String
                ' For an empty array the loop body never runs and the file holds only an empty
                ' Threats root. Records are written in array order, and the parser rebuilds them
                ' in that same order.
                For I = 0 To DataTable.Length - 1

                    writer.WriteStartElement("AAA")
                    ' Num is the record's zero-based array index, converted to a string. After a
                    ' save the values run 0, 1, 2 and so on, although the parser places records by
                    ' position rather than by Num.
                    writer.WriteAttributeString("Num", I)

                    ' Write the values of the table columns
                    NatoOpforloop = DataTable(I).NatoOpfor
                    ' NatoOpfor is first copied into a string, and -1 is substituted only if that
                    ' string is empty. A -1 written here passes the parser's IsNumeric test and
                    ' reads back as the number -1.
                    If NatoOpforloop = "" Then NatoOpforloop = -1
                    writer.WriteElementString("NatoOpfor", NatoOpforloop)
                    Nameloop = DataTable(I).Name.ToString()
                    ' An empty field is written as a single space, so every field element carries
                    ' text content. On reading, Trim turns that space back into "", so an empty
                    ' value comes through a save and reload unchanged. The same rule applies to
                    ' every string field below.
                    If Nameloop = "" Then Nameloop = " "
                    writer.WriteElementString("Name", Nameloop)
                    Codeloop = DataTable(I).Code.ToString()
                    If Codeloop = "" Then Codeloop = " "
                    writer.WriteElementString("Code", Codeloop)
                    Countryloop = DataTable(I).Country.ToString()
                    If Countryloop = "" Then Countryloop = " "
                    writer.WriteElementString("Country", Countryloop)
                    Operationalloop = DataTable(I).Operational.ToString()
                    If Operationalloop = "" Then Operationalloop = " "
                    writer.WriteElementString("Operational", Operationalloop)
                    NatoNameloop = DataTable(I).NatoName.ToString()
                    If NatoNameloop = "" Then NatoNameloop = " "
                    writer.WriteElementString("NatoName", NatoNameloop)
                    InFalconloop = DataTable(I).InFalcon.ToString()
                    If InFalconloop = "" Then InFalconloop = " "
                    writer.WriteElementString("InFalcon", InFalconloop)
                    Typeloop = DataTable(I).Type.ToString()
                    If Typeloop = "" Then Typeloop = " "
                    writer.WriteElementString("Type", Typeloop)
                    Missileloop = DataTable(I).Missile.ToString()
                    If Missileloop = "" Then Missileloop = " "
                    writer.WriteElementString("Missile", Missileloop)
                    Guidanceloop = DataTable(I).Guidance.ToString()
                    If Guidanceloop = "" Then Guidanceloop = " "
                    writer.WriteElementString("Guidance", Guidanceloop)
                    RadarNameloop = DataTable(I).RadarName.ToString()
                    If RadarNameloop = "" Then RadarNameloop = " "
                    writer.WriteElementString("RadarName", RadarNameloop)
                    MinAltloop = DataTable(I).MinAlt.ToString()
                    If MinAltloop = "" Then MinAltloop = " "
                    writer.WriteElementString("MinAlt", MinAltloop)
                    MaxAltloop = DataTable(I).MaxAlt.ToString()
                    If MaxAltloop = "" Then MaxAltloop = " "
                    writer.WriteElementString("MaxAlt", MaxAltloop)
                    MinRangeloop = DataTable(I).MinRange.ToString()
                    If MinRangeloop = "" Then MinRangeloop = " "
                    writer.WriteElementString("MinRange", MinRangeloop)
                    MaxRangeloop = DataTable(I).MaxRange.ToString()
                    If MaxRangeloop = "" Then MaxRangeloop = " "
                    writer.WriteElementString("MaxRange", MaxRangeloop)
                    RateOfFireloop = DataTable(I).RateOfFire.ToString()
                    If RateOfFireloop = "" Then RateOfFireloop = " "
                    writer.WriteElementString("RateOfFire", RateOfFireloop)
                    Barrelsloop = DataTable(I).Barrels.ToString()
                    If Barrelsloop = "" Then Barrelsloop = " "
                    writer.WriteElementString("Barrels", Barrelsloop)
                    Caliberloop = DataTable(I).Caliber.ToString()
                    If Caliberloop = "" Then Caliberloop = " "
                    writer.WriteElementString("Caliber", Caliberloop)

                    RwrSymbolloop = DataTable(I).RwrSymbol.ToString()
                    If RwrSymbolloop = "" Then RwrSymbolloop = " "
                    writer.WriteElementString("RwrSymbol", RwrSymbolloop)
                    RwrFileloop = DataTable(I).RwrFile.ToString()
                    If RwrFileloop = "" Then RwrFileloop = " "
                    writer.WriteElementString("RwrFile", RwrFileloop)
                    ' The RwrFileAcq and Note buffers are declared inline rather than on the
                    ' shared Dim line. They are still reassigned for each record before use.
                    Dim RwrFileAcqLoop As String : RwrFileAcqLoop = DataTable(I).RwrFileAcq.ToString()
                    If RwrFileAcqLoop = "" Then RwrFileAcqLoop = " "
                    writer.WriteElementString("RwrFileAcq", RwrFileAcqLoop)
                    Dim Noteloop As String : Noteloop = DataTable(I).Note.ToString()
                    If Noteloop = "" Then Noteloop = " "
                    writer.WriteElementString("Note", Noteloop)

                    ' Closes the AAA element. The parser matches fields by name, so the order
                    ' written above can change without breaking a reload.
                    writer.WriteEndElement()
                Next I

                ' WriteEndDocument closes the still-open Threats root before the writer is closed.
                writer.WriteEndDocument()
                ' After a normal Close, setting writer to Nothing tells the Finally block that the
                ' writer is already closed. If an exception is raised, writer is still set, so
                ' Finally closes it and releases the temp file, leaving the partial .tmp on disk.
                writer.Close()
                writer = Nothing
            Finally
                If writer IsNot Nothing Then writer.Close()
            End Try

            ' Appends one line break after the closing Threats tag once the XmlWriter has closed
            ' the file, so the saved file ends with a newline.
            Using objWriter As System.IO.StreamWriter = System.IO.File.AppendText(tempFile)
                objWriter.WriteLine("")
            End Using

        End If

        ' File.Copy without an overwrite flag throws if the target exists, so the old file is
        ' deleted first.
        If System.IO.File.Exists(ThreatFile) = True Then
            System.IO.File.Delete(ThreatFile)
        End If

        ' The copy puts the new content at the target name, and the .tmp is then removed. If Copy
        ' throws, the .tmp remains until the next save deletes it.
        System.IO.File.Copy(tempFile, ThreatFile)
        System.IO.File.Delete(tempFile)

    End Sub

    Private Sub Write_Threat_SamSys(ByVal DataTable() As DatabaseStructs.ThreatSamSys, ByVal DatabasePath As String)
        ' Follows the same temp-file write and replace sequence as Write_Threat_AAA, producing SAM
        ' records for ReadThreatSamXml.
        Dim ThreatFile As String = DatabasePath & "ThreatsSamSys.xml"

        ' A leftover .tmp from an earlier failed save is deleted so that the writer starts from an
        ' empty file.
        Dim tempFile As String = ThreatFile & ".tmp"
        If IO.File.Exists(tempFile) = True Then
            IO.File.Delete(tempFile)
        End If

        If IO.File.Exists(tempFile) = False Then

            Dim DocVar As New XmlWriterSettings
            DocVar.Indent = True
            DocVar.IndentChars = "    " '(space character)"

            ' If an exception is raised inside the record loop, the Finally block closes this
            ' writer and the existing ThreatsSamSys.xml is left untouched.
            Dim writer As XmlWriter = XmlWriter.Create(tempFile, DocVar)
            Try
                writer.WriteStartDocument()
                writer.WriteStartElement("Threats")

                ' There is one buffer per written field, each reassigned for every record before
                ' it is written.
                Dim NatoOpforloop, Nameloop, Codeloop, Countryloop, Operationalloop, NatoNameloop, InFalconloop, Typeloop, Missileloop, Launcherloop, Guidanceloop, SearchRadarloop, SearchRadarSymbolloop, SearchRadarFileloop, HeightRadarloop, IffRadarloop, AcqRadarloop, AcqRadarSymbolloop, AcqRadarFileloop, FireContRadarloop, FireContRadarSymbolloop, FireContRadarFileloop, FireOnMoveloop, MinAltloop, MaxAltloop, MinRangeloop, MaxRangeloop, ReadytoFireloop, ReloadTimeloop, EngageTgtsloop, MslPerTgtloop, Noteloop As String
                ' An empty array writes only the Threats root. Otherwise records go out in array
                ' order, with Num set to the zero-based index.
                For I = 0 To DataTable.Length - 1

                    writer.WriteStartElement("SAM")
                    writer.WriteAttributeString("Num", I)

                    ' Write the values of the table columns
                    NatoOpforloop = DataTable(I).NatoOpfor
                    ' An empty NatoOpfor string becomes -1, which the parser's IsNumeric guard
                    ' accepts on reload.
                    If NatoOpforloop = "" Then NatoOpforloop = -1
                    writer.WriteElementString("NatoOpfor", NatoOpforloop)
                    Nameloop = DataTable(I).Name.ToString()
                    ' A single space stands in for an empty value, and the parser's Trim restores
                    ' it to "". Every field below follows this rule.
                    If Nameloop = "" Then Nameloop = " "
                    writer.WriteElementString("Name", Nameloop)
                    Codeloop = DataTable(I).Code.ToString()
                    If Codeloop = "" Then Codeloop = " "
                    writer.WriteElementString("Code", Codeloop)
                    Countryloop = DataTable(I).Country.ToString()
                    If Countryloop = "" Then Countryloop = " "
                    writer.WriteElementString("Country", Countryloop)
                    Operationalloop = DataTable(I).Operational.ToString()
                    If Operationalloop = "" Then Operationalloop = " "
                    writer.WriteElementString("Operational", Operationalloop)
                    NatoNameloop = DataTable(I).NatoName.ToString()
                    If NatoNameloop = "" Then NatoNameloop = " "
                    writer.WriteElementString("NatoName", NatoNameloop)
                    InFalconloop = DataTable(I).InFalcon.ToString()
                    If InFalconloop = "" Then InFalconloop = " "
                    writer.WriteElementString("InFalcon", InFalconloop)
                    Typeloop = DataTable(I).Type.ToString()
                    If Typeloop = "" Then Typeloop = " "
                    writer.WriteElementString("Type", Typeloop)
                    Missileloop = DataTable(I).Missile.ToString()
                    If Missileloop = "" Then Missileloop = " "
                    writer.WriteElementString("Missile", Missileloop)
                    Launcherloop = DataTable(I).Launcher.ToString()
                    If Launcherloop = "" Then Launcherloop = " "
                    writer.WriteElementString("Launcher", Launcherloop)
                    Guidanceloop = DataTable(I).Guidance.ToString()
                    If Guidanceloop = "" Then Guidanceloop = " "
                    writer.WriteElementString("Guidance", Guidanceloop)
                    SearchRadarloop = DataTable(I).SearchRadar.ToString()
                    If SearchRadarloop = "" Then SearchRadarloop = " "
                    writer.WriteElementString("SearchRadar", SearchRadarloop)
                    SearchRadarSymbolloop = DataTable(I).SearchRadarSymbol.ToString()
                    If SearchRadarSymbolloop = "" Then SearchRadarSymbolloop = " "
                    writer.WriteElementString("SearchRadarSymbol", SearchRadarSymbolloop)
                    SearchRadarFileloop = DataTable(I).SearchRadarFile.ToString()
                    If SearchRadarFileloop = "" Then SearchRadarFileloop = " "
                    writer.WriteElementString("SearchRadarFile", SearchRadarFileloop)
                    HeightRadarloop = DataTable(I).HeightRadar.ToString()
                    If HeightRadarloop = "" Then HeightRadarloop = " "
                    writer.WriteElementString("HeightRadar", HeightRadarloop)
                    IffRadarloop = DataTable(I).IffRadar.ToString()
                    If IffRadarloop = "" Then IffRadarloop = " "
                    writer.WriteElementString("IffRadar", IffRadarloop)
                    AcqRadarloop = DataTable(I).AcqRadar.ToString()
                    If AcqRadarloop = "" Then AcqRadarloop = " "
                    writer.WriteElementString("AcqRadar", AcqRadarloop)
                    AcqRadarSymbolloop = DataTable(I).AcqRadarSymbol.ToString()
                    If AcqRadarSymbolloop = "" Then AcqRadarSymbolloop = " "
                    writer.WriteElementString("AcqRadarSymbol", AcqRadarSymbolloop)
                    AcqRadarFileloop = DataTable(I).AcqRadarFile.ToString()
                    If AcqRadarFileloop = "" Then AcqRadarFileloop = " "
                    writer.WriteElementString("AcqRadarFile", AcqRadarFileloop)
                    ' The FireContRadar fields are written under the longer FireControlRadar
                    ' names, ReadytoFire as ReadyToFire, EngageTgts as EngageTargets and MslPerTgt
                    ' as MissilesPerTarget. ReadThreatSamXml lowercases these names to match them.
                    FireContRadarloop = DataTable(I).FireContRadar.ToString()
                    If FireContRadarloop = "" Then FireContRadarloop = " "
                    writer.WriteElementString("FireControlRadar", FireContRadarloop)
                    FireContRadarSymbolloop = DataTable(I).FireContRadarSymbol.ToString()
                    If FireContRadarSymbolloop = "" Then FireContRadarSymbolloop = " "
                    writer.WriteElementString("FireControlRadarSymbol", FireContRadarSymbolloop)
                    FireContRadarFileloop = DataTable(I).FireContRadarFile.ToString()
                    If FireContRadarFileloop = "" Then FireContRadarFileloop = " "
                    writer.WriteElementString("FireControlRadarFile", FireContRadarFileloop)
                    FireOnMoveloop = DataTable(I).FireOnMove.ToString()
                    If FireOnMoveloop = "" Then FireOnMoveloop = " "
                    writer.WriteElementString("FireOnMove", FireOnMoveloop)
                    MinAltloop = DataTable(I).MinAlt.ToString()
                    If MinAltloop = "" Then MinAltloop = " "
                    writer.WriteElementString("MinAlt", MinAltloop)
                    MaxAltloop = DataTable(I).MaxAlt.ToString()
                    If MaxAltloop = "" Then MaxAltloop = " "
                    writer.WriteElementString("MaxAlt", MaxAltloop)
                    MinRangeloop = DataTable(I).MinRange.ToString()
                    If MinRangeloop = "" Then MinRangeloop = " "
                    writer.WriteElementString("MinRange", MinRangeloop)
                    MaxRangeloop = DataTable(I).MaxRange.ToString()
                    If MaxRangeloop = "" Then MaxRangeloop = " "
                    writer.WriteElementString("MaxRange", MaxRangeloop)
                    ReadytoFireloop = DataTable(I).ReadytoFire.ToString()
                    If ReadytoFireloop = "" Then ReadytoFireloop = " "
                    writer.WriteElementString("ReadyToFire", ReadytoFireloop)
                    ReloadTimeloop = DataTable(I).ReloadTime.ToString()
                    If ReloadTimeloop = "" Then ReloadTimeloop = " "
                    writer.WriteElementString("ReloadTime", ReloadTimeloop)
                    EngageTgtsloop = DataTable(I).EngageTgts.ToString()
                    If EngageTgtsloop = "" Then EngageTgtsloop = " "
                    writer.WriteElementString("EngageTargets", EngageTgtsloop)
                    MslPerTgtloop = DataTable(I).MslPerTgt.ToString()
                    If MslPerTgtloop = "" Then MslPerTgtloop = " "
                    writer.WriteElementString("MissilesPerTarget", MslPerTgtloop)
                    Noteloop = DataTable(I).Note.ToString()
                    If Noteloop = "" Then Noteloop = " "
                    writer.WriteElementString("Note", Noteloop)

                    writer.WriteEndElement()
                Next I

                writer.WriteEndDocument()
                ' Clearing writer after Close keeps the Finally block from closing it a second
                ' time. On an exception it is still set and is closed there.
                writer.Close()
                writer = Nothing
            Finally
                If writer IsNot Nothing Then writer.Close()
            End Try

            ' Adds a trailing line break after the closed document, as the AAA writer does.
            Using objWriter As System.IO.StreamWriter = System.IO.File.AppendText(tempFile)
                objWriter.WriteLine("")
            End Using

        End If

        ' The old file is deleted before the copy, because File.Copy without overwrite would throw
        ' on an existing target.
        If System.IO.File.Exists(ThreatFile) = True Then
            System.IO.File.Delete(ThreatFile)
        End If

        ' The target then holds the new content, and the .tmp is removed.
        System.IO.File.Copy(tempFile, ThreatFile)
        System.IO.File.Delete(tempFile)

    End Sub

    Private Sub Write_Threat_SamMsl(ByVal DataTable() As DatabaseStructs.ThreatSamMsl, ByVal DatabasePath As String)
        ' Follows the same temp-file write and replace sequence as Write_Threat_AAA, producing MSL
        ' records for ReadThreatMslXml.
        Dim ThreatFile As String = DatabasePath & "ThreatsSamMsl.xml"

        Dim tempFile As String = ThreatFile & ".tmp"
        If IO.File.Exists(tempFile) = True Then
            IO.File.Delete(tempFile)
        End If

        If IO.File.Exists(tempFile) = False Then

            Dim DocVar As New XmlWriterSettings
            DocVar.Indent = True
            DocVar.IndentChars = "    " '(space character)"

            ' The writer is closed in Finally if the loop throws, leaving the partial .tmp behind
            ' and ThreatsSamMsl.xml untouched.
            Dim writer As XmlWriter = XmlWriter.Create(tempFile, DocVar)
            Try
                writer.WriteStartDocument()
                writer.WriteStartElement("Threats")

                ' Each buffer serves one field and is reassigned per record. There is no
                ' RwrFileAcq buffer, because MSL records carry no such element.
                Dim NatoOpforloop, Nameloop, Codeloop, Countryloop, Operationalloop, NatoNameloop, InFalconloop, Guidanceloop, Typeloop, RadarNameloop, Stagesloop, BoostTimeloop, Lengthloop, Weightloop, MinAltloop, MaxAltloop, MinRangeloop, MaxRangeloop, MaxTgtSpeedloop, Speedloop, MaxGloop, Warheadloop, LethalRadiusloop, Fuseloop, RwrSymbolloop, RwrFileloop, Noteloop As String
                For I = 0 To DataTable.Length - 1

                    ' Each array entry becomes one MSL element whose Num is its zero-based index,
                    ' and an empty array writes just the Threats root.
                    writer.WriteStartElement("MSL")
                    writer.WriteAttributeString("Num", I)

                    ' Write the values of the table columns
                    NatoOpforloop = DataTable(I).NatoOpfor
                    ' An empty NatoOpfor string is written as -1 so that the parser's numeric
                    ' guard accepts it on reload.
                    If NatoOpforloop = "" Then NatoOpforloop = -1
                    writer.WriteElementString("NatoOpfor", NatoOpforloop)
                    Nameloop = DataTable(I).Name.ToString()
                    ' Empty values are written as a single space, which Trim in the parser turns
                    ' back into "". The same holds for every field below.
                    If Nameloop = "" Then Nameloop = " "
                    writer.WriteElementString("Name", Nameloop)
                    Codeloop = DataTable(I).Code.ToString()
                    If Codeloop = "" Then Codeloop = " "
                    writer.WriteElementString("Code", Codeloop)
                    Countryloop = DataTable(I).Country.ToString()
                    If Countryloop = "" Then Countryloop = " "
                    writer.WriteElementString("Country", Countryloop)
                    Operationalloop = DataTable(I).Operational.ToString()
                    If Operationalloop = "" Then Operationalloop = " "
                    writer.WriteElementString("Operational", Operationalloop)
                    NatoNameloop = DataTable(I).NatoName.ToString()
                    If NatoNameloop = "" Then NatoNameloop = " "
                    writer.WriteElementString("NatoName", NatoNameloop)
                    InFalconloop = DataTable(I).InFalcon.ToString()
                    If InFalconloop = "" Then InFalconloop = " "
                    writer.WriteElementString("InFalcon", InFalconloop)
                    ' Guidance is written before RadarName and Type here, unlike in the AAA
                    ' writer. ReadThreatMslXml matches by name, so the order does not affect a
                    ' reload.
                    Guidanceloop = DataTable(I).Guidance.ToString()
                    If Guidanceloop = "" Then Guidanceloop = " "
                    writer.WriteElementString("Guidance", Guidanceloop)
                    RadarNameloop = DataTable(I).RadarName.ToString()
                    If RadarNameloop = "" Then RadarNameloop = " "
                    writer.WriteElementString("RadarName", RadarNameloop)
                    Typeloop = DataTable(I).Type.ToString()
                    If Typeloop = "" Then Typeloop = " "
                    writer.WriteElementString("Type", Typeloop)
                    Stagesloop = DataTable(I).Stages.ToString()
                    If Stagesloop = "" Then Stagesloop = " "
                    writer.WriteElementString("Stages", Stagesloop)
                    BoostTimeloop = DataTable(I).BoostTime.ToString()
                    If BoostTimeloop = "" Then BoostTimeloop = " "
                    writer.WriteElementString("BoostTime", BoostTimeloop)
                    Lengthloop = DataTable(I).Length.ToString()
                    If Lengthloop = "" Then Lengthloop = " "
                    writer.WriteElementString("Length", Lengthloop)
                    Weightloop = DataTable(I).Weight.ToString()
                    If Weightloop = "" Then Weightloop = " "
                    writer.WriteElementString("Weight", Weightloop)
                    MinAltloop = DataTable(I).MinAlt.ToString()
                    If MinAltloop = "" Then MinAltloop = " "
                    writer.WriteElementString("MinAlt", MinAltloop)
                    MaxAltloop = DataTable(I).MaxAlt.ToString()
                    If MaxAltloop = "" Then MaxAltloop = " "
                    writer.WriteElementString("MaxAlt", MaxAltloop)
                    MinRangeloop = DataTable(I).MinRange.ToString()
                    If MinRangeloop = "" Then MinRangeloop = " "
                    writer.WriteElementString("MinRange", MinRangeloop)
                    MaxRangeloop = DataTable(I).MaxRange.ToString()
                    If MaxRangeloop = "" Then MaxRangeloop = " "
                    writer.WriteElementString("MaxRange", MaxRangeloop)
                    MaxTgtSpeedloop = DataTable(I).MaxTgtSpeed.ToString()
                    If MaxTgtSpeedloop = "" Then MaxTgtSpeedloop = " "
                    writer.WriteElementString("MaxTgtSpeed", MaxTgtSpeedloop)
                    Speedloop = DataTable(I).Speed.ToString()
                    If Speedloop = "" Then Speedloop = " "
                    writer.WriteElementString("Speed", Speedloop)
                    MaxGloop = DataTable(I).MaxG.ToString()
                    If MaxGloop = "" Then MaxGloop = " "
                    writer.WriteElementString("MaxG", MaxGloop)
                    Warheadloop = DataTable(I).Warhead.ToString()
                    If Warheadloop = "" Then Warheadloop = " "
                    writer.WriteElementString("Warhead", Warheadloop)
                    LethalRadiusloop = DataTable(I).LethalRadius.ToString()
                    If LethalRadiusloop = "" Then LethalRadiusloop = " "
                    writer.WriteElementString("LethalRadius", LethalRadiusloop)
                    Fuseloop = DataTable(I).Fuse.ToString()
                    If Fuseloop = "" Then Fuseloop = " "
                    writer.WriteElementString("Fuse", Fuseloop)
                    RwrSymbolloop = DataTable(I).RwrSymbol.ToString()
                    If RwrSymbolloop = "" Then RwrSymbolloop = " "
                    writer.WriteElementString("RwrSymbol", RwrSymbolloop)
                    RwrFileloop = DataTable(I).RwrFile.ToString()
                    If RwrFileloop = "" Then RwrFileloop = " "
                    writer.WriteElementString("RwrFile", RwrFileloop)
                    Noteloop = DataTable(I).Note.ToString()
                    If Noteloop = "" Then Noteloop = " "
                    ' Note is the last field of each MSL record. Unlike the AAA and RAD writers,
                    ' no RwrFileAcq element comes before it.
                    writer.WriteElementString("Note", Noteloop)

                    writer.WriteEndElement()
                Next I

                writer.WriteEndDocument()
                ' Clearing writer after a normal Close keeps the Finally block from closing it
                ' again.
                writer.Close()
                writer = Nothing
            Finally
                If writer IsNot Nothing Then writer.Close()
            End Try

            ' Appends a trailing line break once the XmlWriter has released the file.
            Using objWriter As System.IO.StreamWriter = System.IO.File.AppendText(tempFile)
                objWriter.WriteLine("")
            End Using

        End If

        ' The existing file must be gone before File.Copy, which is called without overwrite.
        If System.IO.File.Exists(ThreatFile) = True Then
            System.IO.File.Delete(ThreatFile)
        End If

        ' The copy installs the new content, and deleting the .tmp then leaves only the target.
        System.IO.File.Copy(tempFile, ThreatFile)
        System.IO.File.Delete(tempFile)

    End Sub

    Private Sub Write_Threat_Rad(ByVal DataTable() As DatabaseStructs.ThreatRad, ByVal DatabasePath As String)
        ' Follows the same temp-file write and replace sequence as Write_Threat_AAA, producing RAD
        ' records for ReadThreatRadXml.
        Dim ThreatFile As String = DatabasePath & "ThreatsRad.xml"

        Dim tempFile As String = ThreatFile & ".tmp"
        If IO.File.Exists(tempFile) = True Then
            IO.File.Delete(tempFile)
        End If

        If IO.File.Exists(tempFile) = False Then

            Dim DocVar As New XmlWriterSettings
            DocVar.Indent = True
            DocVar.IndentChars = "    " '(space character)"

            ' If the record loop throws, Finally closes this writer, and ThreatsRad.xml is not yet
            ' touched at that point.
            Dim writer As XmlWriter = XmlWriter.Create(tempFile, DocVar)
            Try
                writer.WriteStartDocument()
                writer.WriteStartElement("Threats")

                ' There is one buffer per field; RwrFileAcq is declared inside the loop below
                ' instead of on this line.
                Dim NatoOpforloop, Nameloop, Codeloop, Countryloop, Operationalloop, NatoNameloop, InFalconloop, Typeloop, Mountedloop, RadarTypeloop, Powerloop, Bandloop, Frequencyloop, UsedByloop, TrackTgtsloop, EngageTgtsloop, IFFloop, MinAltloop, MaxAltloop, MinRangeloop, MaxDetRangeloop, MaxTrkRangeloop, Rotationloop, RwrSymbolloop, RwrFileloop, Noteloop As String

                For I = 0 To DataTable.Length - 1

                    ' Each array entry becomes one RAD element whose Num is its zero-based index,
                    ' and an empty array writes only the root.
                    writer.WriteStartElement("RAD")
                    writer.WriteAttributeString("Num", I)

                    ' Write the values of the table columns
                    NatoOpforloop = DataTable(I).NatoOpfor
                    ' An empty NatoOpfor string is written as -1, which reads back through the
                    ' parser's IsNumeric guard as the number -1.
                    If NatoOpforloop = "" Then NatoOpforloop = -1
                    writer.WriteElementString("NatoOpfor", NatoOpforloop)
                    Nameloop = DataTable(I).Name.ToString()
                    ' A single space stands in for an empty value and comes back as "" after Trim
                    ' in the parser. Every field below follows this rule.
                    If Nameloop = "" Then Nameloop = " "
                    writer.WriteElementString("Name", Nameloop)
                    Codeloop = DataTable(I).Code.ToString()
                    If Codeloop = "" Then Codeloop = " "
                    writer.WriteElementString("Code", Codeloop)
                    Countryloop = DataTable(I).Country.ToString()
                    If Countryloop = "" Then Countryloop = " "
                    writer.WriteElementString("Country", Countryloop)
                    Operationalloop = DataTable(I).Operational.ToString()
                    If Operationalloop = "" Then Operationalloop = " "
                    writer.WriteElementString("Operational", Operationalloop)
                    NatoNameloop = DataTable(I).NatoName.ToString()
                    If NatoNameloop = "" Then NatoNameloop = " "
                    writer.WriteElementString("NatoName", NatoNameloop)
                    InFalconloop = DataTable(I).InFalcon.ToString()
                    If InFalconloop = "" Then InFalconloop = " "
                    writer.WriteElementString("InFalcon", InFalconloop)
                    Typeloop = DataTable(I).Type.ToString()
                    If Typeloop = "" Then Typeloop = " "
                    writer.WriteElementString("Type", Typeloop)
                    Mountedloop = DataTable(I).Mounted.ToString()
                    If Mountedloop = "" Then Mountedloop = " "
                    writer.WriteElementString("Mounted", Mountedloop)
                    RadarTypeloop = DataTable(I).RadarType.ToString()
                    If RadarTypeloop = "" Then RadarTypeloop = " "
                    writer.WriteElementString("RadarType", RadarTypeloop)
                    Powerloop = DataTable(I).Power.ToString()
                    If Powerloop = "" Then Powerloop = " "
                    writer.WriteElementString("Power", Powerloop)
                    Bandloop = DataTable(I).Band.ToString()
                    If Bandloop = "" Then Bandloop = " "
                    writer.WriteElementString("Band", Bandloop)
                    Frequencyloop = DataTable(I).Frequency.ToString()
                    If Frequencyloop = "" Then Frequencyloop = " "
                    writer.WriteElementString("Frequency", Frequencyloop)
                    UsedByloop = DataTable(I).UsedBy.ToString()
                    If UsedByloop = "" Then UsedByloop = " "
                    writer.WriteElementString("UsedBy", UsedByloop)
                    TrackTgtsloop = DataTable(I).TrackTgts.ToString()
                    If TrackTgtsloop = "" Then TrackTgtsloop = " "
                    ' TrackTgts and EngageTgts are written as TrackTargets and EngageTargets, and
                    ' MaxDetRange and MaxTrkRange below as MaxDetectionRange and MaxTrackingRange.
                    ' ReadThreatRadXml matches these longer names in lowercase.
                    writer.WriteElementString("TrackTargets", TrackTgtsloop)
                    EngageTgtsloop = DataTable(I).EngageTgts.ToString()
                    If EngageTgtsloop = "" Then EngageTgtsloop = " "
                    writer.WriteElementString("EngageTargets", EngageTgtsloop)
                    IFFloop = DataTable(I).IFF.ToString()
                    If IFFloop = "" Then IFFloop = " "
                    writer.WriteElementString("IFF", IFFloop)
                    MinAltloop = DataTable(I).MinAlt.ToString()
                    If MinAltloop = "" Then MinAltloop = " "
                    writer.WriteElementString("MinAlt", MinAltloop)
                    MaxAltloop = DataTable(I).MaxAlt.ToString()
                    If MaxAltloop = "" Then MaxAltloop = " "
                    writer.WriteElementString("MaxAlt", MaxAltloop)
                    MinRangeloop = DataTable(I).MinRange.ToString()
                    If MinRangeloop = "" Then MinRangeloop = " "
                    writer.WriteElementString("MinRange", MinRangeloop)
                    MaxDetRangeloop = DataTable(I).MaxDetRange.ToString()
                    If MaxDetRangeloop = "" Then MaxDetRangeloop = " "
                    writer.WriteElementString("MaxDetectionRange", MaxDetRangeloop)
                    MaxTrkRangeloop = DataTable(I).MaxTrkRange.ToString()
                    If MaxTrkRangeloop = "" Then MaxTrkRangeloop = " "
                    writer.WriteElementString("MaxTrackingRange", MaxTrkRangeloop)
                    Rotationloop = DataTable(I).Rotation.ToString()
                    If Rotationloop = "" Then Rotationloop = " "
                    writer.WriteElementString("Rotation", Rotationloop)
                    RwrSymbolloop = DataTable(I).RwrSymbol.ToString()
                    If RwrSymbolloop = "" Then RwrSymbolloop = " "
                    writer.WriteElementString("RwrSymbol", RwrSymbolloop)
                    RwrFileloop = DataTable(I).RwrFile.ToString()
                    If RwrFileloop = "" Then RwrFileloop = " "
                    writer.WriteElementString("RwrFile", RwrFileloop)
                    ' RwrFileAcq is written for RAD records, just as for AAA, and both parsers
                    ' read it back.
                    Dim RwrFileAcqLoop As String : RwrFileAcqLoop = DataTable(I).RwrFileAcq.ToString()
                    If RwrFileAcqLoop = "" Then RwrFileAcqLoop = " "
                    writer.WriteElementString("RwrFileAcq", RwrFileAcqLoop)
                    Noteloop = DataTable(I).Note.ToString()
                    If Noteloop = "" Then Noteloop = " "
                    writer.WriteElementString("Note", Noteloop)

                    writer.WriteEndElement()
                Next I

                writer.WriteEndDocument()
                ' Clearing writer after a normal Close keeps the Finally block from closing it
                ' twice.
                writer.Close()
                writer = Nothing
            Finally
                If writer IsNot Nothing Then writer.Close()
            End Try

            ' Appends one trailing line break to the finished temp file.
            Using objWriter As System.IO.StreamWriter = System.IO.File.AppendText(tempFile)
                objWriter.WriteLine("")
            End Using

        End If

        ' The old file is deleted first, because File.Copy without overwrite throws if the target
        ' exists.
        If System.IO.File.Exists(ThreatFile) = True Then
            System.IO.File.Delete(ThreatFile)
        End If

        ' Copying the temp file into place and then deleting it leaves only ThreatsRad.xml with
        ' the new content.
        System.IO.File.Copy(tempFile, ThreatFile)
        System.IO.File.Delete(tempFile)

    End Sub
#End Region

End Class
