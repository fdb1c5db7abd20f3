Option Strict Off
Option Explicit On
' fclsMain's nested types that its parts and the other classes use.
Partial Public Class fclsMain

    ' One icon of an icon bundle and its resource name (fclsMain.19.vb)
    Public Structure IconIDs
        Dim Icon As Bitmap
        Dim Name As String
    End Structure

    ' Image id and name from the resource list (fclsMain.19.vb / .20.vb)
    Public Structure ImageId
        Dim ID As Integer
        Dim Name As String
    End Structure

    ' One texture set of texture.bin (fclsMain.13.vb ReadTextureBin)
    Public Structure TextSet
        Dim nTiles As Integer
        Dim [Type] As Byte
        Dim Tiles() As TileInfo
    End Structure

    Public Structure TileInfo
        Dim tileNr As Integer
        Dim tName As String
        Dim Areas As Integer
        Dim Paths As Integer
        Dim TileAreas() As TileArea
        Dim TilePaths() As TilePath
    End Structure

    Public Structure TileArea
        Dim AreaType As Integer
        Dim Radius As Single
        Dim CenterX As Single
        Dim CenterY As Single
    End Structure

    Public Structure TilePath
        Dim PathType As Integer
        Dim Width As Single
        Dim StartX As Single
        Dim StartY As Single
        Dim EndX As Single
        Dim EndY As Single
    End Structure

    ' StupidThrNames.txt: a theater name as written (Stupid) and the name used (Good)
    Public Structure StupidThrs
        Dim Good As String
        Dim Stupid As String
    End Structure

    ' Flight radio frequencies by callsign (fclsMain.15.vb)
    Public Structure FltRad
        Dim Callsign As String
        Dim Uhf As String
        Dim Vhf As String
        Dim UhfBackup As String
    End Structure

    ' VehToPpt.ini: vehicle name and the PPT (threat) name it shows as
    Public Structure VehToPptIni
        Dim VehName As String
        Dim PptName As String
    End Structure

    ' One SP2 weather table entry (WeatherTable)
    Public Structure Weather
        Dim WeatherType As Integer
        Dim Pressure As Integer
        Dim Temperature As Single
        Dim WindSpeed As Single
        Dim WindHeading As Single
    End Structure

    ' IFF time event of the DTC
    Public Structure IFFTimeData
        Dim Mode1_Code As Integer
        Dim Mode3A_Code As Integer
        Dim Mode4_Key As Integer
        Dim TimeCriteria As Integer
    End Structure

    ' IFF position event of the DTC
    Public Structure IFFPOSData
        Dim Mode1 As Integer
        Dim Mode2 As Integer
        Dim Mode3A As Integer
        Dim Mode4 As Integer
        Dim ModeC As Integer
        Dim ModeS As Integer
        Dim Direction As Integer
        Dim WayPoint As Integer
    End Structure

    Public Enum IFFMode4key As Integer
        KeyAlpha = 0
        KeyBravo = 1
    End Enum

    ' A kneeboard page: Nr is the page kind chosen in the combo, File the picture file
    Public Structure Kneeboard
        Dim Nr As Integer
        Dim File As String
    End Structure

    ' HARM threat list entry (cntDTC ReadHarmList)
    Public Structure HarmList
        Dim System As String
        Dim Code As Integer
        Dim Symbol As String
    End Structure

End Class
