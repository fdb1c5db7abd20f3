Imports System.Drawing.Printing

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

#Region "Card boxes"

    ''' <summary>
    ''' tblFlight slot of the selected flight: SelFltInPack 1 to 5 maps to 0 to 4, anything else
    ''' to 0 (the mapping of txtLead_IDM_TextChanged).
    ''' </summary>
    Private Function FltSlot() As Integer
        ' Slot example: a SelFltInPack of 3 gives slot 2. A value of 0, 6 or -1 falls back to slot
        ' 0, so edits made then land on the first flight's row.
        If SelFltInPack >= 1 And SelFltInPack <= 5 Then Return SelFltInPack - 1
        Return 0
    End Function

    ''' <summary>
    ''' Every box handler below follows this pattern. While blnFillFlight is set, the card is
    ''' writing the boxes itself, and the guard keeps those assignments from being written back.
    ''' Otherwise each user edit is stored at once in the selected flight's tblFlight slot.
    ''' </summary>
    Private Sub txtLead_TO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLead_TO.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Lead_TO = txtLead_TO.Text
    End Sub

    Private Sub txtWing1_TO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing1_TO.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing1_TO = txtWing1_TO.Text
    End Sub

    Private Sub txtElement_TO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElement_TO.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Elem_TO = txtElement_TO.Text
    End Sub

    Private Sub txtWing4_TO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing4_TO.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing4_TO = txtWing4_TO.Text
    End Sub

    Private Sub txtLead_Lnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLead_Lnd.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Lead_LND = txtLead_Lnd.Text
    End Sub

    Private Sub txtWing1_Lnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing1_Lnd.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing1_LND = txtWing1_Lnd.Text
    End Sub

    Private Sub txtElement_Lnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElement_Lnd.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Elem_LND = txtElement_Lnd.Text
    End Sub

    Private Sub txtWing4_Lnd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing4_Lnd.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing4_LND = txtWing4_Lnd.Text
    End Sub

    Private Sub txtLead_Lsr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLead_Lsr.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Lead_Lsr = txtLead_Lsr.Text
    End Sub

    Private Sub txtWing1_Lsr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing1_Lsr.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing1_Lsr = txtWing1_Lsr.Text
    End Sub

    Private Sub txtElement_lsr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElement_lsr.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Elem_Lsr = txtElement_lsr.Text
    End Sub

    Private Sub txtWing4_Lsr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing4_Lsr.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing4_Lsr = txtWing4_Lsr.Text
    End Sub

    Private Sub txtLead_Mode23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLead_Mode23.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Lead_Mode23 = txtLead_Mode23.Text
    End Sub

    Private Sub txtWing1_Mode23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing1_Mode23.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing1_Mode23 = txtWing1_Mode23.Text
    End Sub

    Private Sub txtElement_Mode23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElement_Mode23.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Elem_Mode23 = txtElement_Mode23.Text
    End Sub

    Private Sub txtWing4_Mode23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing4_Mode23.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing4_Mode23 = txtWing4_Mode23.Text
    End Sub

    Private Sub txtWing1_TCN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing1_TCN.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing1_TCN = txtWing1_TCN.Text
    End Sub

    Private Sub txtElement_TCN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElement_TCN.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Elem_TCN = txtElement_TCN.Text
    End Sub

    Private Sub txtWing4_TCN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWing4_TCN.TextChanged
        If Not blnFillFlight Then tblFlight(FltSlot()).Wing4_TCN = txtWing4_TCN.Text
    End Sub

    ''' <summary>
    ''' Package comm boxes map by number to Packages: C1 is index 0 through C5 at index 4. They are
    ''' guarded by blnFillFlight in the same way.
    ''' </summary>
    Private Sub txtC1_UHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_UHF.TextChanged
        If Not blnFillFlight Then Packages(0).UHF = txtC1_UHF.Text
    End Sub

    Private Sub txtC1_VHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC1_VHF.TextChanged
        If Not blnFillFlight Then Packages(0).VHF = txtC1_VHF.Text
    End Sub

    Private Sub txtC2_UHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_UHF.TextChanged
        If Not blnFillFlight Then Packages(1).UHF = txtC2_UHF.Text
    End Sub

    Private Sub txtC2_VHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC2_VHF.TextChanged
        If Not blnFillFlight Then Packages(1).VHF = txtC2_VHF.Text
    End Sub

    Private Sub txtC3_UHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_UHF.TextChanged
        If Not blnFillFlight Then Packages(2).UHF = txtC3_UHF.Text
    End Sub

    Private Sub txtC3_VHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC3_VHF.TextChanged
        If Not blnFillFlight Then Packages(2).VHF = txtC3_VHF.Text
    End Sub

    Private Sub txtC4_UHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC4_UHF.TextChanged
        If Not blnFillFlight Then Packages(3).UHF = txtC4_UHF.Text
    End Sub

    Private Sub txtC4_VHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC4_VHF.TextChanged
        If Not blnFillFlight Then Packages(3).VHF = txtC4_VHF.Text
    End Sub

    Private Sub txtC5_UHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC5_UHF.TextChanged
        If Not blnFillFlight Then Packages(4).UHF = txtC5_UHF.Text
    End Sub

    Private Sub txtC5_VHF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtC5_VHF.TextChanged
        If Not blnFillFlight Then Packages(4).VHF = txtC5_VHF.Text
    End Sub

    ''' <summary>
    ''' A package TACAN also goes to the lead box when it is the selected flight's row;
    ''' txtLead_TCN_TextChanged then keeps tblFlight in step.
    ''' </summary>
    Private Sub txtTCN_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTCN_1.TextChanged
        ' Example: with SelFltInPack = 3, editing txtTCN_3 stores Packages(2).TCN and also copies
        ' the text to txtLead_TCN. During a fill neither the store nor the copy happens.
        If Not blnFillFlight Then
            Packages(0).TCN = txtTCN_1.Text
            If SelFltInPack = 1 Then txtLead_TCN.Text = txtTCN_1.Text
        End If
    End Sub

    Private Sub txtTCN_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTCN_2.TextChanged
        If Not blnFillFlight Then
            Packages(1).TCN = txtTCN_2.Text
            If SelFltInPack = 2 Then txtLead_TCN.Text = txtTCN_2.Text
        End If
    End Sub

    Private Sub txtTCN_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTCN_3.TextChanged
        If Not blnFillFlight Then
            Packages(2).TCN = txtTCN_3.Text
            If SelFltInPack = 3 Then txtLead_TCN.Text = txtTCN_3.Text
        End If
    End Sub

    Private Sub txtTCN_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTCN_4.TextChanged
        If Not blnFillFlight Then
            Packages(3).TCN = txtTCN_4.Text
            If SelFltInPack = 4 Then txtLead_TCN.Text = txtTCN_4.Text
        End If
    End Sub

    Private Sub txtTCN_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTCN_5.TextChanged
        If Not blnFillFlight Then
            Packages(4).TCN = txtTCN_5.Text
            If SelFltInPack = 5 Then txtLead_TCN.Text = txtTCN_5.Text
        End If
    End Sub

    ''' <summary>
    ''' Rows 2 to 9 work as txtFuel10_KeyUp does.
    ''' </summary>
    Private Sub txtFuel2_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel2.KeyUp
        ' Nothing happens before a mission is loaded or while the box is empty. When this row
        ' equals the selected flight's waypoint count (its last waypoint), the value also becomes
        ' AltnFuel. For example, a two-waypoint flight takes AltnFuel from row 2. Each key release
        ' then recalculates through CalculateFuel.
        If fclsMain.blnMissionLoaded Then
            If txtFuel2.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 2 Then AltnFuel = txtFuel2.Text
            CalculateFuel(txtFuel2.Text, 2)
        End If
    End Sub

    Private Sub txtFuel3_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel3.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel3.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 3 Then AltnFuel = txtFuel3.Text
            CalculateFuel(txtFuel3.Text, 3)
        End If
    End Sub

    Private Sub txtFuel4_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel4.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel4.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 4 Then AltnFuel = txtFuel4.Text
            CalculateFuel(txtFuel4.Text, 4)
        End If
    End Sub

    Private Sub txtFuel5_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel5.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel5.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 5 Then AltnFuel = txtFuel5.Text
            CalculateFuel(txtFuel5.Text, 5)
        End If
    End Sub

    Private Sub txtFuel6_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel6.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel6.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 6 Then AltnFuel = txtFuel6.Text
            CalculateFuel(txtFuel6.Text, 6)
        End If
    End Sub

    Private Sub txtFuel7_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel7.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel7.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 7 Then AltnFuel = txtFuel7.Text
            CalculateFuel(txtFuel7.Text, 7)
        End If
    End Sub

    Private Sub txtFuel8_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel8.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel8.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 8 Then AltnFuel = txtFuel8.Text
            CalculateFuel(txtFuel8.Text, 8)
        End If
    End Sub

    Private Sub txtFuel9_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFuel9.KeyUp
        If fclsMain.blnMissionLoaded Then
            If txtFuel9.Text = "" Then Exit Sub
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = 9 Then AltnFuel = txtFuel9.Text
            CalculateFuel(txtFuel9.Text, 9)
        End If
    End Sub

    ''' <summary>
    ''' Leaving a fuel row commits it as its KeyUp does (a pasted value too) and marks the DTC
    ''' unsaved. The row number is the end of the box name.
    ''' </summary>
    Private Sub txtFuel_Leave(sender As System.Object, e As System.EventArgs) Handles txtFuel2.Leave, txtFuel3.Leave, txtFuel4.Leave, txtFuel5.Leave, txtFuel6.Leave, txtFuel7.Leave, txtFuel8.Leave, txtFuel9.Leave, txtFuel10.Leave, txtFuel11.Leave, txtFuel12.Leave, txtFuel13.Leave, txtFuel14.Leave, txtFuel15.Leave, txtFuel16.Leave, txtFuel17.Leave, txtFuel18.Leave, txtFuel19.Leave, txtFuel20.Leave, txtFuel21.Leave, txtFuel22.Leave, txtFuel23.Leave, txtFuel24.Leave
        ' And evaluates both sides, so sender.Text is read even with no mission loaded. sender is
        ' a plain Object, so .Text and .Name are resolved late at run time.
        If fclsMain.blnMissionLoaded And sender.Text <> "" Then
            ' The row comes from the control name: "txtFuel" is seven characters, so Mid from
            ' position 8 leaves the digits, and "txtFuel12" gives 12. A box added to this handler
            ' must follow the txtFuelN naming, or CShort fails.
            Dim Row As Short = CShort(Mid(sender.Name, 8))
            If CType(fclsMain.FlightTable(fclsMain.SelFlightNr), BMSUtils.Unit).numWaypoints = Row Then AltnFuel = sender.Text
            CalculateFuel(sender.Text, Row)
            ' The flag is cleared before Check_Saved_Status runs, so the status it shows already
            ' counts this change.
            fclsMain.cntDTC.blnCallsignSaved = False
            fclsMain.cntDTC.Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' The TACAN boxes' TextChanged handlers already keep the value where the card reads it;
    ''' leaving one marks the DTC unsaved.
    ''' </summary>
    Private Sub txtTCN_Leave(sender As System.Object, e As System.EventArgs) Handles txtTCN_1.Leave, txtTCN_2.Leave, txtTCN_3.Leave, txtTCN_4.Leave, txtTCN_5.Leave, txtLead_TCN.Leave
        ' Any departure from these boxes marks the DTC unsaved, even when the text did not change.
        fclsMain.cntDTC.blnCallsignSaved = False
        fclsMain.cntDTC.Check_Saved_Status()
    End Sub

#End Region
#Region "Buttons"

    ''' <summary>
    ''' Saves the whole card as a backup data card (.bdc) in the folder btnLoadDataCard looks in:
    ''' ProgramPath\DataCards\mission\package\callsign.
    ''' </summary>
    Private Sub btnSaveDataCard_Click(sender As Object, e As EventArgs) Handles btnSaveDataCard.Click
        Dim Sfd As New SaveFileDialog

        ' The folder is built one level at a time, and each empty name skips its level. Example:
        ' mission "TE_01", package "Pkg 1" and callsign "Viper1" give
        ' ProgramPath\DataCards\TE_01\Pkg 1\Viper1. With no package it becomes ...\TE_01\Viper1.
        If strMission = "" Then
            MissionDir = fclsMain.ProgramPath & "\DataCards"
        Else
            MissionDir = fclsMain.ProgramPath & "\DataCards" & "\" & strMission
        End If
        If fclsMain.SelPackageName = "" Then
            PackageDir = MissionDir
        Else
            PackageDir = MissionDir & "\" & fclsMain.SelPackageName
        End If
        If lblCallsign1.Text = "" Then
            FlightDir = PackageDir
        Else
            FlightDir = PackageDir & "\" & lblCallsign1.Text
        End If
        ' CreateDirectory makes every missing level in one call and does nothing when the folder
        ' already exists, so the dialog can always open there.
        IO.Directory.CreateDirectory(FlightDir)

        With Sfd
            .Title = "Save backup DataCard File"
            .InitialDirectory = FlightDir
            ' The suggested name is the callsign; with no callsign it is just ".bdc".
            .FileName = lblCallsign1.Text & ".bdc"
            .DefaultExt = ".bdc"
            .Filter = "Backup DataCard (*.bdc)|*.bdc"
        End With
        If Sfd.ShowDialog = DialogResult.OK Then
            ' DatacardFile changes only on OK and is set before SaveDataCard writes the file.
            DatacardFile = Sfd.FileName
            SaveDataCard(Sfd.FileName)
        End If
        Sfd.Dispose()
    End Sub

    ''' <summary>
    ''' Picks the folder of the card pictures, code words and package timing (DataCardPath, with a
    ''' trailing separator) and reloads the pictures from it.
    ''' </summary>
    Private Sub btnDatacardLocation_Click(sender As Object, e As EventArgs) Handles btnDatacardLocation.Click
        Dim Fbd As New FolderBrowserDialog
        Fbd.Description = "Cards Directory"
        ' A stored path carries a trailing separator, and it is handed to the dialog as it is.
        If fclsMain.DataCardPath <> "" Then Fbd.SelectedPath = fclsMain.DataCardPath
        If Fbd.ShowDialog() = DialogResult.OK Then
            fclsMain.DataCardPath = Fbd.SelectedPath
            ' The separator is appended so other code can add a file name directly. For example,
            ' "D:\Cards" is stored as "D:\Cards\".
            If Not fclsMain.DataCardPath.EndsWith("\") Then fclsMain.DataCardPath = fclsMain.DataCardPath & "\"
            LoadBackgroundPics()
        End If
        Fbd.Dispose()
    End Sub

    ''' <summary>
    ''' The multi-page kneeboard from the version on which the main form keeps its settings.
    ''' </summary>
    Private Sub btnKneeboard_Click(sender As Object, e As EventArgs) Handles btnKneeboard.Click
        ' The two parts are tested separately, and both must pass. For example, minor 36 with
        ' build 20000 still takes KneeboardOld, as does minor 34 with any build.
        If fclsMain.MinorPart >= 35 And fclsMain.Build >= 20777 Then
            KneeboardMulti()
        Else
            KneeboardOld()
        End If
    End Sub

    Private Sub btnAirportSchedule_Click(sender As Object, e As EventArgs) Handles btnAirportSchedule.Click
        ' The schedule form gets the card folder, mission, package and callsign as they are now,
        ' runs modally and is disposed when it closes.
        Dim Schedule As New fclsAptSchedule
        Schedule.DcPath = fclsMain.DataCardPath
        Schedule.MissionName = strMission
        Schedule.Package = fclsMain.SelPackageName
        Schedule.Callsign = strCallsign
        Schedule.ShowDialog()
        Schedule.Dispose()
    End Sub

    Private Sub btnSelDiffFlight_Click(sender As Object, e As EventArgs) Handles btnSelDiffFlight.Click
        ' This is the same selection and fill sequence OpenFile uses after loading, but
        ' SelectNewFlight gets True. A cancel or a -1 flight leaves the cards untouched.
        Dim Sel As New fclsSelection
        If Sel.ShowDialog() = DialogResult.OK AndAlso fclsMain.SelFlightNr <> -1 Then
            SelectNewFlight(True)
            FillDataCard()
            FillCommCardPackages()
            FillCommCard()
        End If
        Sel.Dispose()
    End Sub

#End Region

#Region "Print"

    ''' <summary>
    ''' The flag keeps PrintCardPage from being added to the shared fclsMain.pdoc more than once.
    ''' Without it, each Print or Preview click would add one more handler, and every page would be
    ''' drawn again per handler.
    ''' </summary>
    Private blnPrintHooked As Boolean

    ''' <summary>
    ''' The picture of the card that is shown: 1 data card, 2 coordination card, 3 briefing.
    ''' </summary>
    Public Function CardPicture() As Bitmap
        ' Any CurrentCard value other than 2 or 3, 1 included, gives the data card.
        Select Case fclsMain.CurrentCard
            Case 2
                Return CreateJpgComm()
            Case 3
                Return CreateJpgBriefing()
            Case Else
                Return CreateJpgData()
        End Select
    End Function

    ''' <summary>
    ''' One page: the card picture scaled to the margins, keeping its aspect ratio.
    ''' </summary>
    Public Sub PrintCardPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' A fresh bitmap is built for every page and disposed once it has been drawn.
        Dim Card As Bitmap = CardPicture()
        Dim r As Rectangle = e.MarginBounds
        ' The smaller ratio makes the card fit both sides. Example: margins of 650 by 900 and a
        ' card of 1300 by 1000 give ratios 0.5 and 0.9. Using 0.5 draws it at 650 by 500 from the
        ' top-left margin.
        Dim f As Single = CSng(Math.Min(r.Width / Card.Width, r.Height / Card.Height))
        e.Graphics.DrawImage(Card, r.X, r.Y, Card.Width * f, Card.Height * f)
        Card.Dispose()
        ' The document is always a single page.
        e.HasMorePages = False
    End Sub

    Private Function CardDocument() As PrintDocument
        If Not blnPrintHooked Then
            AddHandler fclsMain.pdoc.PrintPage, AddressOf PrintCardPage
            blnPrintHooked = True
        End If
        ' The document name is refreshed on every call, so the print job carries the current
        ' callsign.
        fclsMain.pdoc.DocumentName = lblCallsign1.Text
        Return fclsMain.pdoc
    End Function

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The dialog is tied to pdoc, so the printer settings chosen there are the ones Print
        ' uses. Nothing prints unless the user confirms with OK.
        fclsMain.PrintDialog1.Document = CardDocument()
        If fclsMain.PrintDialog1.ShowDialog() = DialogResult.OK Then fclsMain.pdoc.Print()
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        Dim Preview As New PrintPreviewDialog
        ' The preview renders through the same PrintPage handler as printing, so it shows exactly
        ' what the printer would get for the current card.
        Preview.Document = CardDocument()
        Preview.ShowDialog()
        Preview.Dispose()
    End Sub

#End Region

End Class
