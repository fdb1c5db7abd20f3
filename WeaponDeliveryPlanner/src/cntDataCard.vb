' Holds the state of a Windows Forms user control as fields: a radio button and buttons declared
' WithEvents, file and folder strings, flight and mission selection values, integer steerpoint
' slots, two parallel sets of weapon setting strings and four plan bitmaps. Public fields can be
' read and written by any caller with no checks, while fields declared with Dim are private to the
' class.
Imports BMSUtils.F4Structs
Imports BMSLocation
Imports System.Threading
Imports BMSUtils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that handler methods with a Handles clause attach to these controls
    ''' whenever the field is assigned.
    ''' </summary>
    Friend WithEvents rbnElmLead As System.Windows.Forms.RadioButton
    Friend WithEvents btnKneeboard As System.Windows.Forms.Button
    Friend WithEvents btnAltnChart As System.Windows.Forms.Button
    Friend WithEvents btnArrChart As System.Windows.Forms.Button
    Friend WithEvents btnDepChart As System.Windows.Forms.Button
    Friend WithEvents btnToggleRange As System.Windows.Forms.Button

    Public blnVersion As Boolean

    Private DatacardFile As String
    Public BriefingfName As String
    Public strFile As String

    ''' <summary>
    ''' Dim at class level makes these fields private; the integers hold zero until set.
    ''' </summary>
    Dim intFileLenght As Integer
    Dim intLineCount As Integer

    Dim TimerThread As System.Threading.Thread

    Dim strPath As String
    Dim fName As String
    Public MissionDir As String
    Public PackageDir As String
    Public FlightDir As String
    Public blnCampaign As Boolean
    Public BullseyeName As String

    Public AptName As String
    ''' <summary>
    ''' Arrival and alternate ILS values sit in four numbered fields each, so code handling them
    ''' must name each field rather than index a collection.
    ''' </summary>
    Private ArrILS1 As String
    Private ArrILS2 As String
    Private ArrILS3 As String
    Private ArrILS4 As String
    Private AltnILS1 As String
    Private AltnILS2 As String
    Private AltnILS3 As String
    Private AltnILS4 As String

    Public strMission As String
    Public strCallsign As String
    Public Precision As Boolean

    Dim blnFillFlight As Boolean

    Public SelPilotSeat As Integer

    Public strSelFlight As String

    Public SelFltInPack As Integer

    Public blnF16_1 As Boolean
    Public blnF16_2 As Boolean
    Public blnF16_3 As Boolean
    Public blnF16_4 As Boolean
    Public blnF16_5 As Boolean

    Public PriStrikeStpt As Integer
    Public SecStrikeStpt As Integer
    Public TerStrikeStpt As Integer
    Public QuaStrikeStpt As Integer

    Public intOrdLineC As Integer

    Public intAA As Integer
    Public intGenAIM_W As Integer
    Public intGenAIM_D As Integer

    Public BasicWeather As cntDataCard.WeatherBasic

    Private Atis1 As String
    Private Atis2 As String

    Public blnAtis As Boolean
    Public blnKmSm As Boolean

    Public strPriLatLon As String
    Public strSecLatLon As String

    Public strEws1 As String
    Public strEws2 As String
    Public strEws3 As String
    Public strEws4 As String
    Public strEws5 As String
    Public strEws6 As String

    Public strMode As String
    Public intSetRange As Integer
    ''' <summary>
    ''' Fields ending in 1 and those ending in 2 form two matching sets with the same members, so a
    ''' setting added to one set needs its twin in the other.
    ''' </summary>
    Public strSubMode1 As String
    Public strArmDelay1 As String
    Public strBurstAlt1 As String
    Public strFuse1 As String
    Public strSglPair1 As String
    Public strRipple1 As String
    Public strSpacing1 As String
    Public strRelAngle1 As String
    Public strSubMode2 As String
    Public strArmDelay2 As String
    Public strBurstAlt2 As String
    Public strFuse2 As String
    Public strSglPair2 As String
    Public strRipple2 As String
    Public strSpacing2 As String
    Public strRelAngle2 As String
    ''' <summary>
    ''' These arrays stay Nothing until assigned, so readers must check before indexing.
    ''' </summary>
    Public strFlt As String()
    Public strMsn As String()

    Public blnGotBriefing As Boolean

    Dim blnKeepNames As Boolean
    Dim blnCheckBackupDatacard As Boolean


    Public blnSwingFlpn As Boolean
    Public blnSwing As Boolean

    ''' <summary>
    ''' Bitmap implements IDisposable, so replacing one of these fields leaves the old image's
    ''' resources held until it is disposed.
    ''' </summary>
    Dim bmpReformPlan As Bitmap
    Dim bmpHoldingPlan As Bitmap
    Dim bmpIngressPlan As Bitmap
    Dim bmpTargetPlan As Bitmap

    Public KneeboardLastFile As String

End Class
