Imports System.ComponentModel
Partial Class fclsMain
#Region "Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form

    Friend WithEvents chbFineGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chbNavOffsets As System.Windows.Forms.CheckBox
    Friend WithEvents chbCheatSamNoSpot As System.Windows.Forms.CheckBox
    Friend WithEvents chbCheatSamOnMove As System.Windows.Forms.CheckBox
    Friend WithEvents chbPatriot As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA11 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA15 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA17 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA10 As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowSamNoRadar As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowSamOwnside As System.Windows.Forms.CheckBox
    Friend WithEvents grpLegend As System.Windows.Forms.GroupBox
    Friend WithEvents lblColorOwnSide As System.Windows.Forms.Label
    Friend WithEvents lblColorNoRad As System.Windows.Forms.Label
    Friend WithEvents lblColorThread As System.Windows.Forms.Label
    Friend WithEvents lblColorDtc As System.Windows.Forms.Label
    Friend WithEvents chbJstars As System.Windows.Forms.CheckBox
    Friend WithEvents lblJstarActivective As System.Windows.Forms.Label
    Friend WithEvents pnlJstarGreen As System.Windows.Forms.Panel
    Friend WithEvents pnlJstarRed As System.Windows.Forms.Panel
    Friend WithEvents chbSA13 As System.Windows.Forms.CheckBox
    Friend WithEvents lblColorJstar As System.Windows.Forms.Label
    Friend WithEvents chbSA19 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSA8 As System.Windows.Forms.CheckBox
    Friend WithEvents chbSkyGuard As System.Windows.Forms.CheckBox
    Friend WithEvents chbChapparal As System.Windows.Forms.CheckBox
    Friend WithEvents lblTrkDistInfo As System.Windows.Forms.Label
    Friend WithEvents chbSearch As System.Windows.Forms.CheckBox
    Friend WithEvents chbSearchLarge As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents chbShowSearchOwnside As CheckBox
    Friend WithEvents trbFill As TrackBar
    Friend WithEvents lblFillPerc As Label
    Friend WithEvents lblCircleFill As Label
    Friend WithEvents lblColorSearch As Label
    Friend WithEvents tsbSeperator6 As ToolStripSeparator
    Friend WithEvents pnlMapCallsignRed As Panel
    Friend WithEvents pnlMapCallsignGreen As Panel
    Friend WithEvents pnlMapMissionRed As Panel
    Friend WithEvents pnlMapMissionGreen As Panel
    Friend WithEvents cntDataCard As cntDataCard
    Friend WithEvents cntDTC As cntDTC
    Friend WithEvents cntHADB As cntHADB
    Friend WithEvents cntMunition As cntMunition
    Friend WithEvents cntPopUp As cntPopUp
    Friend WithEvents cntPerformance As cntPerformance
    Friend WithEvents cntThreats As cntThreats
    Friend WithEvents cntTOSS As cntTOSS
    Friend WithEvents chbCheatSamInActive As CheckBox
    Friend WithEvents chbShowVortac As CheckBox
    Friend WithEvents chbAirstrips As CheckBox
    Friend WithEvents chbTcnMaxRange As CheckBox
    Friend WithEvents lblThrSize As Label

    Friend WithEvents grpPackage As System.Windows.Forms.GroupBox
    Friend WithEvents chbElm5 As System.Windows.Forms.CheckBox

#End Region
End Class
