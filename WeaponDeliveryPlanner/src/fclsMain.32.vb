Option Strict Off
Option Explicit On
' fclsMain's nested structures (an older copy stands in flcsMain.33.vb, out of the build).
Partial Public Class fclsMain

    ''' <summary>
    ''' UHF, VHF and their comment arrays are declared without bounds, so each is Nothing in a new
    ''' instance until ReDim gives it a size. The four arrays are separate, so keeping one index
    ''' aligned across them is up to the code that fills them.
    ''' </summary>
    Public Structure Camp_Radio
        Dim UHF() As Integer
        Dim VHF() As Integer
        Dim UHFcomment() As String
        Dim VHFcomment() As String
    End Structure

    ''' <summary>
    ''' Structures are value types, so reading an element of an array of Camp_STPT into a variable
    ''' copies it, and changes to that copy do not reach the array element. Array fields such as
    ''' those in Camp_Radio are the exception: the copy shares the same array.
    ''' </summary>
    Public Structure Camp_STPT
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
        ''' <summary>
        ''' Action is an Integer here but a String in TE_STPT, so moving a value between the two
        ''' needs a conversion. Option Strict Off lets that conversion happen implicitly.
        ''' </summary>
        Dim Action As Integer
        ''' <summary>
        ''' Track, Distance and the HalfWay values are Decimal while the Falcon coordinates are
        ''' Single. Arithmetic that mixes them converts implicitly under Option Strict Off.
        ''' </summary>
        Dim Track As Decimal
        Dim Distance As Decimal
        Dim HalfWayX As Decimal
        Dim HalfWayY As Decimal
        Dim Target As String
        Dim Nr As Integer
    End Structure

    Public Structure Camp_SnsrPwr
        Dim Ralt As Integer
    End Structure

    ''' <summary>
    ''' Camp_TGT has the same position, North/East and Action fields as Camp_STPT, but no track,
    ''' distance, halfway or Nr fields.
    ''' </summary>
    Public Structure Camp_TGT
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
        Dim Action As Integer
        Dim Target As String
    End Structure

    Public Structure Camp_Weapons
        Dim MasterArm As Integer
    End Structure

    Public Structure Camp_intLighting
        Dim DED As Integer
    End Structure

    Public Structure EWS_Program
        Dim ChaffBQ As Integer
        Dim ChaffBI As Integer
        Dim ChaffSQ As Integer
        Dim ChaffSI As Integer
        Dim FlareBQ As Integer
        Dim FlareBI As Integer
        Dim FlareSQ As Integer
        Dim FlareSI As Integer
        Dim Comment As String
    End Structure

    ''' <summary>
    ''' There are fifteen numbered hardpoint fields here, while StoresStr carries nine HardPoint
    ''' fields.
    ''' </summary>
    Public Structure Hardpoints
        Dim Hpt_1 As Integer
        Dim Hpt_2 As Integer
        Dim Hpt_3 As Integer
        Dim Hpt_4 As Integer
        Dim Hpt_5 As Integer
        Dim Hpt_6 As Integer
        Dim Hpt_7 As Integer
        Dim Hpt_8 As Integer
        Dim Hpt_9 As Integer
        Dim Hpt_10 As Integer
        Dim Hpt_11 As Integer
        Dim Hpt_12 As Integer
        Dim Hpt_13 As Integer
        Dim Hpt_14 As Integer
        Dim Hpt_15 As Integer
    End Structure

    Public Structure Lead
        Dim WpnID As Integer
        Dim Amount As Integer
        ''' <summary>
        ''' Type is bracketed because it is a Visual Basic keyword. Code still reads it as .Type.
        ''' </summary>
        Dim [Type] As Integer
    End Structure

    Public Structure Loadout
        Dim WeaponID As Integer
        Dim WeaponCount As Integer
        Dim Pylon As Integer
        Dim Rack As Integer
        Dim [Type] As Integer
    End Structure

    Public Structure Navaid
        Dim TcnName As String
        Dim TcnCampId As Integer
        Dim TcnObjCt As Integer
        Dim TcnOwner As Integer
        Dim TcnBand As String
        Dim TcnChnl As String
        Dim TcnRange As Integer
        Dim TcnGridX As Integer
        Dim TcnGridY As Integer
        Dim TcnX As Single
        Dim TcnY As Single
    End Structure

    Public Structure PPTini
        Dim Name As String
        Dim Range As Double
        Dim Code As String
    End Structure

    Public Structure RackObject
        Dim CTid As Integer
        Dim maxoccupancy As Integer
    End Structure

    ''' <summary>
    ''' Several fields come in similarly named pairs, such as TcnChl and TCN_Channel, TcnBand and
    ''' TCN_Band, and Ils1 and ILS_1. They are separate fields, and nothing here keeps them equal.
    ''' Callsign is a String while TCN_Callsign is an Integer.
    ''' </summary>
    Public Structure StationsIls
        Dim ID As Integer
        Dim TcnChl As Integer
        Dim TcnBand As String
        Dim Callsign As String
        Dim Range As Integer
        Dim TcnType As Integer
        Dim Uhf As Integer
        Dim Vhf As Integer
        Dim Ils1 As Integer
        Dim Ils2 As Integer
        Dim Ils3 As Integer
        Dim Ils4 As Integer
        Dim CampId As Integer
        Dim TCN_Channel As Integer
        Dim TCN_Band As String
        Dim TCN_Callsign As Integer
        Dim TCN_Range As Integer
        Dim TCN_Type As Integer
        Dim ILS_1 As Integer
        Dim ILS_2 As Integer
        Dim ILS_3 As Integer
        Dim ILS_4 As Integer
        Dim OpsUHF As Integer
        Dim GroundUHF As Integer
        Dim ApproachUHF As Integer
        Dim LsoUHF As Integer
        Dim ATIS_freq_VHF As Integer
        Dim Comment1 As String
        Dim Comment2 As String
    End Structure

    Public Structure StoresStr
        Dim ID As Long
        ''' <summary>
        ''' Name is a Char array rather than a String, so it is Nothing until assigned and has no
        ''' fixed length declared here.
        ''' </summary>
        Dim Name() As Char
        Dim [Type] As Long
        Dim Weight As Long
        Dim Fuel As Long
        Dim Stock As Short
        Dim DragFactor As Double
        Dim HardPoint1 As Short
        Dim HardPoint2 As Short
        Dim HardPoint3 As Short
        Dim HardPoint4 As Short
        Dim HardPoint5 As Short
        Dim HardPoint6 As Short
        Dim HardPoint7 As Short
        Dim HardPoint8 As Short
        Dim HardPoint9 As Short
    End Structure

    ''' <summary>
    ''' TE_Line has the same first five fields as TE_STPT, holding only a position and its
    ''' North/East text.
    ''' </summary>
    Public Structure TE_Line
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
    End Structure

    Public Structure TE_STPT
        Dim FalconX As Single
        Dim FalconY As Single
        Dim FalconZ As Single
        Dim North As String
        Dim East As String
        Dim Action As String
        Dim Track As Decimal
        Dim Distance As Decimal
        Dim HalfWayX As Decimal
        Dim HalfWayY As Decimal
        Dim Target As String
    End Structure

    Public Structure Tanker
        Dim Name As String
        Dim FalconX_1 As Decimal
        Dim FalconY_1 As Decimal
        Dim FalconX_2 As Decimal
        Dim FalconY_2 As Decimal
        Dim FalconX_3 As Decimal
        Dim FalconY_3 As Decimal
        Dim FalconX_4 As Decimal
        Dim FalconY_4 As Decimal
        Dim CenterX As Decimal
        Dim CenterY As Decimal
        ''' <summary>
        ''' Depart, Arrive, Time1 and Time2 are unsigned, so they cannot hold negative values.
        ''' </summary>
        Dim Depart As UInteger
        Dim Arrive As UInteger
        Dim Time1 As UInteger
        Dim Time2 As UInteger
        Dim VehType As String
        Dim Tcn As String
        Dim Loc As String
        Dim OnStation As Boolean
    End Structure

    Public Structure Theaters
        Dim Name As String
        Dim campaigndir As String
        Dim terraindir As String
        Dim artdir As String
        Dim moviedir As String
        Dim objectdir As String
        Dim simdatadir As String
        Dim sounddir As String
        Dim threeDDataDir As String
        Dim tileset As String
    End Structure

    ''' <summary>
    ''' The values run from 0 to 5 in order. Visual Basic does not check enum ranges, so any other
    ''' Integer can still be stored in a RelType variable.
    ''' </summary>
    Public Enum RelType As Integer
        NoRelations = 0
        Allied = 1
        Friendly = 2
        Neutral = 3
        Hostile = 4
        War = 5
    End Enum

End Class
