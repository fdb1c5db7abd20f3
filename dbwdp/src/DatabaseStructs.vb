' Declares the record structures, nested in DatabaseStructs, that the readers and writers fill and
' pass around. Text that lives in fixed-width binary fields is held as Char arrays, which the file
' code sizes to the field width: 20 for a country name, and 30 and 11 for a feature's name and
' color. The threat and munition records keep most values as String. Being structures, the records
' are copied by value, but their array fields still point at the same arrays after a copy.
Imports System.IO

Public Class DatabaseStructs

    Structure Airport
        Dim id As Short
        Dim countryId As Short
        Dim name() As Char
        Dim campId As Short
        Dim objType As Byte
        Dim type As Byte
        Dim x As Single
        Dim y As Single
        Dim z As Short
        Dim uhf As Integer
        Dim vhf As Integer
        Dim GndUhf As Integer
        Dim AppUhf As Integer
        Dim LsoUhf As Integer
        Dim OpsUhf As Integer
        Dim AtisVhf As Integer
        Dim tcnChnl As Short
        Dim tcnBand() As Char
        Dim tcnCallsign As Short
        Dim tcnRange As Short
        Dim tcnType As Short
        Dim layout() As Char
        ''' <summary>
        ''' A nested array: a copied Airport shares this Runway array with the original, so changing
        ''' a runway through one copy shows in the other.
        ''' </summary>
        Dim runway As Runway()
        Dim TL As Byte
        Dim Icao() As Char
        Dim Iata() As Char
    End Structure

    ''' <summary>
    ''' The six corner points are stored as separate X, Y and Z Single fields rather than as an
    ''' array, so code that walks them must name each field.
    ''' </summary>
    Structure Area
        Dim id As Short
        Dim TheaterId As Short
        Dim name() As Char
        Dim Point1_X As Single
        Dim Point1_Y As Single
        Dim Point1_Z As Single
        Dim Point2_X As Single
        Dim Point2_Y As Single
        Dim Point2_Z As Single
        Dim Point3_X As Single
        Dim Point3_Y As Single
        Dim Point3_Z As Single
        Dim Point4_X As Single
        Dim Point4_Y As Single
        Dim Point4_Z As Single
        Dim Point5_X As Single
        Dim Point5_Y As Single
        Dim Point5_Z As Single
        Dim Point6_X As Single
        Dim Point6_Y As Single
        Dim Point6_Z As Single
    End Structure

    ''' <summary>
    ''' The Country class fills these. A New Country has id 0, XmlID 0, theaterId 0 and name Nothing
    ''' until a reader sets them, and the readers write into array elements in place.
    ''' </summary>
    Structure Country
        Dim id As Short
        ''' <summary>
        ''' Set only by ReadCountryXmlSplit, to the same value as id, which is the 1-based position
        ''' in a theater's Countries.xml.
        ''' </summary>
        Dim XmlID As Short
        ''' <summary>
        ''' Up to 20 characters. Binary files pad it with null chars, which WriteCountryXml turns
        ''' into spaces and trims.
        ''' </summary>
        Dim name() As Char
        ''' <summary>
        ''' SaveCountrySplit matches this against the theater id to pick a theater's countries.
        ''' </summary>
        Dim theaterId As Short
    End Structure

    ''' <summary>
    ''' Stored as a 52-byte binary record by FeatureInfo: Ignore, Shape and Size take 1 byte each,
    ''' Lenght and Width 4 each, Name 30 and Color 11.
    ''' </summary>
    Structure FedInfo
        Dim Ignore As Byte
        ''' <summary>
        ''' WriteFeatureInfo needs at least 30 encoded bytes here and 11 in Color, and values read
        ''' by ReadFeature keep their padding to those widths.
        ''' </summary>
        Dim Name() As Char
        Dim Shape As Byte
        Dim Size As Byte
        Dim Lenght As Single
        Dim Width As Single
        Dim Color() As Char
    End Structure


    ''' <summary>
    ''' Only NatoOpfor and WpnType are Integer; weight, radius and the other values are held as
    ''' text.
    ''' </summary>
    Structure Munition
        Dim NatoOpfor As Integer
        Dim WpnType As Integer
        Dim Name As String
        Dim Country As String
        Dim Explanation As String
        Dim Explanation2 As String
        Dim Translation As String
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

    End Structure

    Structure Runway
        Dim nr() As Char
        Dim ThresholdInDb As Boolean
        Dim thresholdX As Single
        Dim thresholdY As Single
        Dim CenterInDb As Boolean
        Dim centerX As Single
        Dim centerY As Single
        Dim ilsFreq As Integer
        Dim coarse As Single
        Dim toda As Short
        Dim lda As Short
        Dim width As Short
        Dim ParkingChart() As Char
    End Structure

    Structure Theater

        ''' <summary>
        ''' This is the key that SaveCountrySplit compares with Country.theaterId and with its
        ''' TheaterId argument.
        ''' </summary>
        Dim id As Short
        Dim base As Short
        ''' <summary>
        ''' Fixed-width text; SaveCountrySplit strips its null chars and trims it to name the
        ''' theater's folder under Database.
        ''' </summary>
        Dim name() As Char
        Dim NameIdx() As Char
        Dim Map() As Char
        Dim Directory() As Char
        Dim defLat As Single
        Dim defLong As Single
        Dim height As Double
        Dim ThrSize As Short
        Dim width As Double
        Dim north As Single
        Dim south As Single
        Dim west As Single
        Dim east As Single

    End Structure

    ''' <summary>
    ''' As in the other threat structures, every field but NatoOpfor is String, so altitudes and
    ''' ranges here are text and must be parsed before any arithmetic.
    ''' </summary>
    Structure ThreatAaa
        Dim NatoOpfor As Integer
        Dim Name As String
        Dim Code As String
        Dim Country As String
        Dim Operational As String
        Dim NatoName As String
        Dim InFalcon As String
        Dim Type As String
        Dim Missile As String
        Dim Guidance As String
        Dim RadarName As String
        Dim MinAlt As String
        Dim MaxAlt As String
        Dim MinRange As String
        Dim MaxRange As String
        Dim RateOfFire As String
        Dim Barrels As String
        Dim Caliber As String
        Dim RwrSymbol As String
        Dim RwrFile As String
        Dim RwrFileAcq As String
        Dim Note As String
    End Structure

    Structure ThreatRad
        Dim NatoOpfor As Integer
        Dim Name As String
        Dim Code As String
        Dim Country As String
        Dim Operational As String
        Dim NatoName As String
        Dim InFalcon As String
        Dim Type As String
        Dim Mounted As String
        Dim RadarType As String
        Dim Power As String
        Dim Band As String
        Dim Frequency As String
        Dim UsedBy As String
        Dim TrackTgts As String
        Dim EngageTgts As String
        Dim IFF As String
        Dim MinAlt As String
        Dim MaxAlt As String
        Dim MinRange As String
        Dim MaxDetRange As String
        Dim MaxTrkRange As String
        Dim Rotation As String
        Dim RwrSymbol As String
        Dim RwrFile As String
        Dim RwrFileAcq As String
        Dim Note As String
    End Structure

    Structure ThreatSamMsl
        Dim NatoOpfor As Integer
        Dim Name As String
        Dim Code As String
        Dim Country As String
        Dim Operational As String
        Dim NatoName As String
        Dim InFalcon As String
        Dim Guidance As String
        Dim Type As String
        Dim RadarName As String
        Dim Stages As String
        Dim BoostTime As String
        Dim Length As String
        Dim Weight As String
        Dim MinAlt As String
        Dim MaxAlt As String
        Dim MinRange As String
        Dim MaxRange As String
        Dim MaxTgtSpeed As String
        Dim Speed As String
        Dim MaxG As String
        Dim Warhead As String
        Dim LethalRadius As String
        Dim Fuse As String
        Dim RwrSymbol As String
        Dim RwrFile As String
        Dim Note As String
    End Structure

    Structure ThreatSamSys
        Dim NatoOpfor As Integer
        Dim Name As String
        Dim Code As String
        Dim Country As String
        Dim Operational As String
        Dim NatoName As String
        Dim InFalcon As String
        Dim Type As String
        Dim Missile As String
        Dim Launcher As String
        Dim Guidance As String
        Dim SearchRadar As String
        Dim SearchRadarSymbol As String
        Dim SearchRadarFile As String
        Dim HeightRadar As String
        Dim IffRadar As String
        Dim AcqRadar As String
        Dim AcqRadarSymbol As String
        Dim AcqRadarFile As String
        Dim FireContRadar As String
        Dim FireContRadarSymbol As String
        Dim FireContRadarFile As String
        Dim FireOnMove As String
        Dim MinAlt As String
        Dim MaxAlt As String
        Dim MinRange As String
        Dim MaxRange As String
        Dim ReadytoFire As String
        Dim ReloadTime As String
        Dim EngageTgts As String
        Dim MslPerTgt As String
        Dim Note As String
    End Structure

End Class
