' Fills the data card control from the current mission, flight and package state held on fclsMain
' and in shared fields. FillDataCard writes the mission and package names, the pilot names and up
' to five package slots into labels and text boxes. It then enables the flight position buttons by
' aircraft count and takes the shown callsign from whichever callsign button is checked. It
' disables the buttons of empty slots and finally hands off to FillEws, FillAttackType and
' FillWeaponProfile.
Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    Public Sub FillDataCard()
        ' Returns without touching any control until the main form reports loaded, and also while
        ' a flight is being selected. This means the three Fill calls at the end are skipped as
        ' well.
        If Not fclsMain.blnLoaded Then Exit Sub
        If fclsMain.blnSelectingFlight Then Exit Sub

        lblMission.Text = strMission
        lblBrfMission.Text = strMission

        ' An empty mission gives the default name "Targetlist". A mission "Alpha" gives
        ' "Alpha_targetlist".
        If strMission = "" Then
            fclsMain.cntDTC.txtTargetList.Text = "Targetlist"
        Else
            fclsMain.cntDTC.txtTargetList.Text = strMission & "_targetlist"
        End If

        ' Only indexes 1 to 4 of strNames are read: lead, wingman, element lead and fourth
        ' aircraft, in that order.
        lblLead.Text = strNames(1)
        lblWing1.Text = strNames(2)
        lblElement.Text = strNames(3)
        lblWing4.Text = strNames(4)

        lblPackage1.Text = fclsMain.SelPackageName
        lblPackage2.Text = fclsMain.SelPackageName
        lblBrfPackage.Text = fclsMain.SelPackageName

        ' A slot whose AC_Nr is 0 is skipped, so its controls keep whatever text an earlier fill
        ' left in them. For a filled slot, AC_Nr 2 with type "X" shows "2 X".
        If Packages(0).AC_Nr <> 0 Then
            rbnCallsign1.Text = Packages(0).Callsign
            lblAC1.Text = CStr(Packages(0).AC_Nr) & " " & Packages(0).AC_Type
            txtC1_UHF.Text = Packages(0).UHF
            txtC1_VHF.Text = Packages(0).VHF
            txtIDM_1.Text = Packages(0).IDM
            txtTCN_1.Text = Packages(0).TCN
            lblP_Task1.Text = Packages(0).Task
        End If


        If Packages(1).AC_Nr <> 0 Then
            rbnCallsign2.Text = Packages(1).Callsign
            lblAC2.Text = CStr(Packages(1).AC_Nr) & " " & Packages(1).AC_Type
            txtC2_UHF.Text = Packages(1).UHF
            txtC2_VHF.Text = Packages(1).VHF
            txtIDM_2.Text = Packages(1).IDM
            txtTCN_2.Text = Packages(1).TCN
            lblP_Task2.Text = Packages(1).Task
        End If

        If Packages(2).AC_Nr <> 0 Then
            rbnCallsign3.Text = Packages(2).Callsign
            lblAC3.Text = CStr(Packages(2).AC_Nr) & " " & Packages(2).AC_Type
            txtC3_UHF.Text = Packages(2).UHF
            txtC3_VHF.Text = Packages(2).VHF
            txtIDM_3.Text = Packages(2).IDM
            txtTCN_3.Text = Packages(2).TCN
            lblP_Task3.Text = Packages(2).Task
        End If

        If Packages(3).AC_Nr <> 0 Then
            rbnCallsign4.Text = Packages(3).Callsign
            lblAC4.Text = CStr(Packages(3).AC_Nr) & " " & Packages(3).AC_Type
            txtC4_UHF.Text = Packages(3).UHF
            txtC4_VHF.Text = Packages(3).VHF
            txtIDM_4.Text = Packages(3).IDM
            txtTCN_4.Text = Packages(3).TCN
            lblP_Task4.Text = Packages(3).Task
        End If

        If Packages(4).AC_Nr <> 0 Then
            rbnCallsign5.Text = Packages(4).Callsign
            lblAC5.Text = CStr(Packages(4).AC_Nr) & " " & Packages(4).AC_Type
            txtC5_UHF.Text = Packages(4).UHF
            txtC5_VHF.Text = Packages(4).VHF
            txtIDM_5.Text = Packages(4).IDM
            txtTCN_5.Text = Packages(4).TCN
            lblP_Task5.Text = Packages(4).Task
        End If

        ' Position buttons are enabled in order, up to the aircraft count of the selected flight.
        ' A count of 2 enables lead and wing only. Any count other than 1 to 3, including 0, falls
        ' to Case Else and enables all four.
        Select Case GetNrOfAc(fclsMain.SelFlightNr)
            Case 1
                rbnLead.Enabled = True
                rbnWing.Enabled = False
                rbnElmLead.Enabled = False
                rbnElmWing.Enabled = False
            Case 2
                rbnLead.Enabled = True
                rbnWing.Enabled = True
                rbnElmLead.Enabled = False
                rbnElmWing.Enabled = False
            Case 3
                rbnLead.Enabled = True
                rbnWing.Enabled = True
                rbnElmLead.Enabled = True
                rbnElmWing.Enabled = False
            Case Else
                rbnLead.Enabled = True
                rbnWing.Enabled = True
                rbnElmLead.Enabled = True
                rbnElmWing.Enabled = True
        End Select

        ' The checks run from slot 5 down to 1, so if several were checked the lowest-numbered
        ' slot wins because it is assigned last. If none is checked, lblCallsign1 keeps its
        ' previous text.
        If rbnCallsign5.Checked Then lblCallsign1.Text = rbnCallsign5.Text
        If rbnCallsign4.Checked Then lblCallsign1.Text = rbnCallsign4.Text
        If rbnCallsign3.Checked Then lblCallsign1.Text = rbnCallsign3.Text
        If rbnCallsign2.Checked Then lblCallsign1.Text = rbnCallsign2.Text
        If rbnCallsign1.Checked Then lblCallsign1.Text = rbnCallsign1.Text

        lblBrfCallsign.Text = lblCallsign1.Text

        ' A button with a callsign is enabled again; the tests below disable one without.
        For Each rbn As RadioButton In New RadioButton() {rbnCallsign1, rbnCallsign2, rbnCallsign3, rbnCallsign4, rbnCallsign5}
            rbn.Enabled = rbn.Text <> ""
        Next
        ' For a slot with no callsign, the VHF and TCN boxes are also cleared. UHF, IDM and task
        ' text are left as they are.
        If rbnCallsign1.Text = "" Then
            rbnCallsign1.Enabled = False
            txtC1_VHF.Text = ""
            txtTCN_1.Text = ""
        End If

        If rbnCallsign2.Text = "" Then
            rbnCallsign2.Enabled = False
            txtC2_VHF.Text = ""
            txtTCN_2.Text = ""
        End If

        If rbnCallsign3.Text = "" Then
            rbnCallsign3.Enabled = False
            txtC3_VHF.Text = ""
            txtTCN_3.Text = ""
        End If

        If rbnCallsign4.Text = "" Then
            rbnCallsign4.Enabled = False
            txtC4_VHF.Text = ""
            txtTCN_4.Text = ""
        End If

        If rbnCallsign5.Text = "" Then
            rbnCallsign5.Enabled = False
            txtC5_VHF.Text = ""
            txtTCN_5.Text = ""
        End If

        ' Copies the text currently displayed by the performance control's label, not a value
        ' computed here.
        lblSolderaP.Text = fclsMain.cntPerformance.lblSolderaP_Val.Text

        ' These three run only after the guards at the top have passed and the fields above are
        ' filled.
        FillEws()
        FillAttackType()
        FillWeaponProfile()
    End Sub

End Class
