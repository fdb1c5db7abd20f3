' Declares the fields of a designer-generated WinForms UserControl: its labels, panels, buttons,
' picture boxes, image list, list box, group boxes and check boxes, plus the private state that
' other parts of this partial class work with. That state includes arrays of ThreatAaa,
' ThreatSamSys, ThreatSamMsl and ThreatRad records, two parallel groups of four DataTables, string
' and integer fields, and a set of Boolean flags. Dispose releases the designer's components
' container before handing off to the base control.
Imports System.ComponentModel
Imports System.IO
Imports dbwdp.DatabaseFunctions
Imports dbwdp.DatabaseStructs
Imports DevIL
Imports Un4seen.Bass
Imports System.Data.SqlClient
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class cntThreats
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in other parts of this partial class bind to these
    ''' controls' events, and assigning a new object to a field moves those handlers to it. The
    ''' numbered lblLineN and lblLineValN fields form matching pairs from 1 to 26. Their order of
    ''' declaration here has no effect on layout, tab order or z-order, which come from the
    ''' properties set on each control and the order controls are added to their parents.
    ''' </summary>
    Friend WithEvents lblADAType As System.Windows.Forms.Label
    Friend WithEvents lblLine25 As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents lblLineVal25 As System.Windows.Forms.Label
    Friend WithEvents lblSide As System.Windows.Forms.Label
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents lblLineVal24 As System.Windows.Forms.Label
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlTypeLeftUp As System.Windows.Forms.Panel
    Friend WithEvents pnlTypeRight As System.Windows.Forms.Panel
    Friend WithEvents lblDescript_1 As System.Windows.Forms.Label
    Friend WithEvents lblDescript_2 As System.Windows.Forms.Label
    Friend WithEvents pnlTypeRightUp As System.Windows.Forms.Panel
    Friend WithEvents lblDescript_3 As System.Windows.Forms.Label
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblDescript_4 As System.Windows.Forms.Label
    Friend WithEvents lblLine24 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal23 As System.Windows.Forms.Label
    Friend WithEvents lblLine23 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal22 As System.Windows.Forms.Label
    Friend WithEvents lblLine22 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal21 As System.Windows.Forms.Label
    Friend WithEvents lblLine21 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal20 As System.Windows.Forms.Label
    Friend WithEvents lblLine20 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal19 As System.Windows.Forms.Label
    Friend WithEvents lblLine19 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal18 As System.Windows.Forms.Label
    Friend WithEvents lblLine18 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal17 As System.Windows.Forms.Label
    Friend WithEvents lblLine17 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal16 As System.Windows.Forms.Label
    Friend WithEvents lblLine16 As System.Windows.Forms.Label
    Friend WithEvents lblAcq As System.Windows.Forms.Label
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents btnPlayAcq As System.Windows.Forms.Button
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents lblLineVal8 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal7 As System.Windows.Forms.Label
    Friend WithEvents lblLine8 As System.Windows.Forms.Label
    Friend WithEvents lblLine7 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal10 As System.Windows.Forms.Label
    Friend WithEvents lblLine10 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal15 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal14 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal13 As System.Windows.Forms.Label
    Friend WithEvents lblLine15 As System.Windows.Forms.Label
    Friend WithEvents lblLine14 As System.Windows.Forms.Label
    Friend WithEvents lblLine13 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal12 As System.Windows.Forms.Label
    Friend WithEvents lblLine12 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal1 As System.Windows.Forms.Label
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal11 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal9 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal6 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal5 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal4 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal3 As System.Windows.Forms.Label
    Friend WithEvents lblLineVal2 As System.Windows.Forms.Label
    Friend WithEvents lblCodeVal As System.Windows.Forms.Label
    Friend WithEvents picRwr As System.Windows.Forms.PictureBox
    Friend WithEvents lblRWR As System.Windows.Forms.Label
    Friend WithEvents lblLine11 As System.Windows.Forms.Label
    Friend WithEvents lblLine9 As System.Windows.Forms.Label
    Friend WithEvents lblLine6 As System.Windows.Forms.Label
    Friend WithEvents lblLine5 As System.Windows.Forms.Label
    Friend WithEvents lblLine4 As System.Windows.Forms.Label
    Friend WithEvents lblLine3 As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lblList As System.Windows.Forms.Label
    Friend WithEvents pnlList As System.Windows.Forms.Panel
    Friend WithEvents chkInFalcon As System.Windows.Forms.CheckBox
    Friend WithEvents lstName As System.Windows.Forms.ListBox
    Friend WithEvents lblTypeRight As System.Windows.Forms.Label
    Friend WithEvents lblTypeLeftUp As System.Windows.Forms.Label
    Friend WithEvents lblTypeLeft As System.Windows.Forms.Label
    Friend WithEvents lblTypeRightUp As System.Windows.Forms.Label
    Friend WithEvents pnlTypeLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlSelections As System.Windows.Forms.Panel
    Friend WithEvents lblThreatsName As System.Windows.Forms.Label
    Friend WithEvents pnlName As System.Windows.Forms.Panel
    Friend WithEvents imgRWR As System.Windows.Forms.ImageList
    Friend WithEvents grpRadars As System.Windows.Forms.GroupBox
    Friend WithEvents lblSearchRadarVal As System.Windows.Forms.Label
    Friend WithEvents lblSearchRadar As System.Windows.Forms.Label
    Friend WithEvents lblIffVal As System.Windows.Forms.Label
    Friend WithEvents lblHeightFinderVal As System.Windows.Forms.Label
    Friend WithEvents lblFireContRadarVal As System.Windows.Forms.Label
    Friend WithEvents lblAcquisitionRadarVal As System.Windows.Forms.Label
    Friend WithEvents lblIff As System.Windows.Forms.Label
    Friend WithEvents lblHeightFinder As System.Windows.Forms.Label
    Friend WithEvents lblFireContRadar As System.Windows.Forms.Label
    Friend WithEvents lblAcquisitionRadar As System.Windows.Forms.Label
    Friend WithEvents lblFc As System.Windows.Forms.Label
    Friend WithEvents btnPlayFc As System.Windows.Forms.Button
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents picRwrFireCont As System.Windows.Forms.PictureBox
    Friend WithEvents picRwrAcq As System.Windows.Forms.PictureBox
    Friend WithEvents btnReloadXml As System.Windows.Forms.Button
    Friend WithEvents btnSaveXml As System.Windows.Forms.Button
    Friend WithEvents chbNatoName As System.Windows.Forms.CheckBox
    Friend WithEvents grpMissileClassification As System.Windows.Forms.GroupBox
    Friend WithEvents lblMissileClassification As System.Windows.Forms.Label
    ''' <summary>
    ''' The unqualified Button and Label types below must resolve through an import that is not
    ''' listed in this file's Imports statements, since System.Windows.Forms is not among them.
    ''' </summary>
    Friend WithEvents btnMissileClassification As Button
    Friend WithEvents lblMissileClassificationLaunchEnvironment1 As Label
    Friend WithEvents lblMissileClassificationTargetEnvironmentType As Label
    Friend WithEvents lblMissileClassificationTargetEnvironment As Label
    Friend WithEvents lblMissileClassificationLaunchEnvironment As Label
    Friend WithEvents lblMissileClassificationTargetEnvironmentType1 As Label
    Friend WithEvents lblMissileClassificationTargetEnvironment1 As Label
    Friend WithEvents lblLineVal26 As Label
    Friend WithEvents lblLine26 As Label

#Region "PRIVATE VARIABLES"
    ''' <summary>
    ''' Class-typed fields such as this stay Nothing until some other part of the class assigns
    ''' them, so any member that dereferences them must run after that assignment.
    ''' </summary>
    Private MM As clsMusicModule
    Private ProgramPath As String
    Private DatabasePath As String
    ''' <summary>
    ''' String fields start as Nothing rather than holding text. VB's = operator treats Nothing and
    ''' "" as equal, but calling a String method on an unassigned field throws a
    ''' NullReferenceException.
    ''' </summary>
    Private fName As String
    Private strWavName As String
    Private strWavAcqName As String
    Private strWavFcName As String
    Private blnSearchAcq As Boolean
    Private SoundType As Integer
    ''' <summary>
    ''' Integer fields start at 0 until assigned, so 0 is also what a read returns before any code
    ''' has set them.
    ''' </summary>
    Private m_rowPosition As Integer
    Private ListPos As Integer
    Private strRwr As String
    Private strRwrAcq As String
    Private strRwrFC As String
    Private strMaxRange As String
    Private strSpeed As String
    ''' <summary>
    ''' These arrays are declared without bounds, so each stays Nothing until it is assigned or
    ''' given a size with ReDim. Taking Length or UBound, or indexing one, before that throws rather
    ''' than returning an empty result.
    ''' </summary>
    Private dtAAA() As ThreatAaa
    Private dtSAM() As ThreatSamSys
    Private dtMSL() As ThreatSamMsl
    Private dtRAD() As ThreatRad
    ''' <summary>
    ''' arrlist follows the same rule as the arrays above. A ReDim without Preserve discards
    ''' whatever it already held.
    ''' </summary>
    Private arrlist() As Integer
    ''' <summary>
    ''' The DataTables are declared in two groups of four with matching AAA, SAM_SYS, SAM_MSL and
    ''' Radar suffixes, one group with the OPFOR prefix and one with NATO. Every one of them is
    ''' Nothing until it is created or filled elsewhere in the class.
    ''' </summary>
    Private m_dtOPFOR_AAA As System.Data.DataTable
    Private m_dtOPFOR_SAM_SYS As System.Data.DataTable
    Private m_dtOPFOR_SAM_MSL As System.Data.DataTable
    Private m_dtOPFOR_Radar As System.Data.DataTable
    Private m_dtNATO_AAA As System.Data.DataTable
    Private m_dtNATO_SAM_SYS As System.Data.DataTable
    Private m_dtNATO_SAM_MSL As System.Data.DataTable
    Private m_dtNATO_Radar As System.Data.DataTable
    ''' <summary>
    ''' All Boolean flags start False, so any behaviour tied to a flag stays off until some code
    ''' sets it.
    ''' </summary>
    Private ExportXml As Boolean
    Private blnInFalcon As Boolean
    Private blnAAA As Boolean
    Private blnSAMSys As Boolean
    Private blnSAMMsl As Boolean
    Private blnRadar As Boolean
    Private blnNATO As Boolean
    Private blnOPFOR As Boolean
    Private blnSelect As Boolean
    Private blnMouseClick As Boolean
    Private strType As String
    Private blnLoop As Boolean
    ''' <summary>
    ''' Stream is an Integer that starts at 0 until assigned. The file imports Un4seen.Bass, whose
    ''' playback functions identify streams by Integer handles.
    ''' </summary>
    Private Stream As Integer
#End Region

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' only then and never during finalization. components remains Nothing when the designer
        ' created no container, and the check avoids a NullReferenceException in that case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs on every path, including finalization and when components is Nothing, so
        ' the base UserControl can always release its window handle and child controls. It comes
        ' after the components container so that the components this control owns are released
        ' first.
        MyBase.Dispose(disposing)
    End Sub

End Class
