Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' North and east labels for line rows 21 to 24. WithEvents lets them appear in Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents lblLine_N_23 As System.Windows.Forms.Label
    Friend WithEvents lblLine_N_24 As System.Windows.Forms.Label
    Friend WithEvents lblLine_E_24 As System.Windows.Forms.Label
    Friend WithEvents lblLine_E_23 As System.Windows.Forms.Label
    Friend WithEvents lblLine_N_21 As System.Windows.Forms.Label
    Friend WithEvents lblLine_N_22 As System.Windows.Forms.Label
    Friend WithEvents lblLine_E_22 As System.Windows.Forms.Label
    Friend WithEvents lblLine_E_21 As System.Windows.Forms.Label

    Private Sub btnChangeLine49_Click(sender As Object, e As EventArgs) Handles btnChangeLine49.Click
        ' A VB Boolean starts False, so the labels and tables stay untouched unless ChangeLine
        ' sets this to True.
        Dim blnDialogOK As Boolean
        ' A fresh Camp_Line is built, so fields not set here start at their defaults rather than
        ' coming from either table.
        Dim Localtbl_CampLine As New fclsMain.Camp_Line
        ' Nr is never copied into either table, because only North, East, FalconX and FalconY are
        ' written back.
        Localtbl_CampLine.Nr = 49
        ' The label texts currently shown are the starting values handed to ChangeLine.
        Localtbl_CampLine.North = lblLine_N_19.Text
        Localtbl_CampLine.East = lblLine_E_19.Text

        ' Both arguments are read after the call, so the edited coordinates and the OK flag come
        ' from ChangeLine.
        ChangeLine(Localtbl_CampLine, blnDialogOK)

        ' On OK the labels are updated first, then the chosen table row, both from the same
        ' returned record.
        If blnDialogOK Then
            lblLine_N_19.Text = Localtbl_CampLine.North
            lblLine_E_19.Text = Localtbl_CampLine.East

            ' Only one of the two tables is written, so the other keeps its earlier coordinates
            ' for this line.
            If blnCamp_TE Then
                fclsMain.tblCampLine(18).North = Localtbl_CampLine.North
                fclsMain.tblCampLine(18).East = Localtbl_CampLine.East
                ' FalconX and FalconY are never set in this method; what is stored is whatever
                ' ChangeLine leaves in Localtbl_CampLine.
                fclsMain.tblCampLine(18).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblCampLine(18).FalconY = Localtbl_CampLine.FalconY
            Else
                fclsMain.tblMissionLine(18).North = Localtbl_CampLine.North
                fclsMain.tblMissionLine(18).East = Localtbl_CampLine.East
                fclsMain.tblMissionLine(18).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblMissionLine(18).FalconY = Localtbl_CampLine.FalconY
            End If

        End If
        ' Runs whether or not ChangeLine reported a change; the save-flag update below runs only on
        ' a change.
        LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Save status
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
    End Sub

    Private Sub btnChangeLine50_Click(sender As Object, e As EventArgs) Handles btnChangeLine50.Click
        Dim blnDialogOK As Boolean
        Dim Localtbl_CampLine As New fclsMain.Camp_Line
        Localtbl_CampLine.Nr = 50
        Localtbl_CampLine.North = lblLine_N_20.Text
        Localtbl_CampLine.East = lblLine_E_20.Text

        ' ChangeLine is seeded with the current label texts, and on OK its result replaces both
        ' labels and the chosen table row.
        ChangeLine(Localtbl_CampLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_20.Text = Localtbl_CampLine.North
            lblLine_E_20.Text = Localtbl_CampLine.East

            ' Campaign mode writes tblCampLine(19) and mission mode writes tblMissionLine(19). The
            ' other table keeps its row.
            If blnCamp_TE Then
                fclsMain.tblCampLine(19).North = Localtbl_CampLine.North
                fclsMain.tblCampLine(19).East = Localtbl_CampLine.East
                fclsMain.tblCampLine(19).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblCampLine(19).FalconY = Localtbl_CampLine.FalconY
            Else
                fclsMain.tblMissionLine(19).North = Localtbl_CampLine.North
                fclsMain.tblMissionLine(19).East = Localtbl_CampLine.East
                fclsMain.tblMissionLine(19).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblMissionLine(19).FalconY = Localtbl_CampLine.FalconY
            End If

        End If
        ' LabelVisCheckLine runs even after a cancel, and the exit below leaves the saved flags
        ' untouched.
        LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Save status
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
    End Sub

    Private Sub btnChangeLine51_Click(sender As Object, e As EventArgs) Handles btnChangeLine51.Click
        Dim blnDialogOK As Boolean
        Dim Localtbl_CampLine As New fclsMain.Camp_Line
        Localtbl_CampLine.Nr = 51
        Localtbl_CampLine.North = lblLine_N_21.Text
        Localtbl_CampLine.East = lblLine_E_21.Text

        ChangeLine(Localtbl_CampLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_21.Text = Localtbl_CampLine.North
            lblLine_E_21.Text = Localtbl_CampLine.East

            ' FalconX and FalconY are stored as ChangeLine returned them, since this handler never
            ' sets them.
            If blnCamp_TE Then
                fclsMain.tblCampLine(20).North = Localtbl_CampLine.North
                fclsMain.tblCampLine(20).East = Localtbl_CampLine.East
                fclsMain.tblCampLine(20).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblCampLine(20).FalconY = Localtbl_CampLine.FalconY
            Else
                fclsMain.tblMissionLine(20).North = Localtbl_CampLine.North
                fclsMain.tblMissionLine(20).East = Localtbl_CampLine.East
                fclsMain.tblMissionLine(20).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblMissionLine(20).FalconY = Localtbl_CampLine.FalconY
            End If

        End If
        ' Visibility is rechecked before the cancel exit, as in the other line handlers.
        LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Save status
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
    End Sub

    Private Sub btnChangeLine52_Click(sender As Object, e As EventArgs) Handles btnChangeLine52.Click
        Dim blnDialogOK As Boolean
        Dim Localtbl_CampLine As New fclsMain.Camp_Line
        Localtbl_CampLine.Nr = 52
        Localtbl_CampLine.North = lblLine_N_22.Text
        Localtbl_CampLine.East = lblLine_E_22.Text

        ChangeLine(Localtbl_CampLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_22.Text = Localtbl_CampLine.North
            lblLine_E_22.Text = Localtbl_CampLine.East

            ' Index 21 follows Nr minus 31: 52 minus 31 is 21.
            If blnCamp_TE Then
                fclsMain.tblCampLine(21).North = Localtbl_CampLine.North
                fclsMain.tblCampLine(21).East = Localtbl_CampLine.East
                fclsMain.tblCampLine(21).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblCampLine(21).FalconY = Localtbl_CampLine.FalconY
            Else
                fclsMain.tblMissionLine(21).North = Localtbl_CampLine.North
                fclsMain.tblMissionLine(21).East = Localtbl_CampLine.East
                fclsMain.tblMissionLine(21).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblMissionLine(21).FalconY = Localtbl_CampLine.FalconY
            End If

        End If
        LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Save status
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
    End Sub

    Private Sub btnChangeLine53_Click(sender As Object, e As EventArgs) Handles btnChangeLine53.Click
        Dim blnDialogOK As Boolean
        Dim Localtbl_CampLine As New fclsMain.Camp_Line
        Localtbl_CampLine.Nr = 53
        Localtbl_CampLine.North = lblLine_N_23.Text
        Localtbl_CampLine.East = lblLine_E_23.Text

        ChangeLine(Localtbl_CampLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_23.Text = Localtbl_CampLine.North
            lblLine_E_23.Text = Localtbl_CampLine.East

            ' The campaign and mission rows at index 22 are never both written in one click.
            If blnCamp_TE Then
                fclsMain.tblCampLine(22).North = Localtbl_CampLine.North
                fclsMain.tblCampLine(22).East = Localtbl_CampLine.East
                fclsMain.tblCampLine(22).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblCampLine(22).FalconY = Localtbl_CampLine.FalconY
            Else
                fclsMain.tblMissionLine(22).North = Localtbl_CampLine.North
                fclsMain.tblMissionLine(22).East = Localtbl_CampLine.East
                fclsMain.tblMissionLine(22).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblMissionLine(22).FalconY = Localtbl_CampLine.FalconY
            End If

        End If
        LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Save status
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        Check_Saved_Status()
    End Sub

    Private Sub btnChangeLine54_Click(sender As Object, e As EventArgs) Handles btnChangeLine54.Click
        Dim blnDialogOK As Boolean
        Dim Localtbl_CampLine As New fclsMain.Camp_Line
        Localtbl_CampLine.Nr = 54
        Localtbl_CampLine.North = lblLine_N_24.Text
        Localtbl_CampLine.East = lblLine_E_24.Text

        ChangeLine(Localtbl_CampLine, blnDialogOK)

        If blnDialogOK Then
            lblLine_N_24.Text = Localtbl_CampLine.North
            lblLine_E_24.Text = Localtbl_CampLine.East

            ' Index 23 follows Nr minus 31: 54 minus 31 is 23.
            If blnCamp_TE Then
                fclsMain.tblCampLine(23).North = Localtbl_CampLine.North
                fclsMain.tblCampLine(23).East = Localtbl_CampLine.East
                fclsMain.tblCampLine(23).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblCampLine(23).FalconY = Localtbl_CampLine.FalconY
            Else
                fclsMain.tblMissionLine(23).North = Localtbl_CampLine.North
                fclsMain.tblMissionLine(23).East = Localtbl_CampLine.East
                fclsMain.tblMissionLine(23).FalconX = Localtbl_CampLine.FalconX
                fclsMain.tblMissionLine(23).FalconY = Localtbl_CampLine.FalconY
            End If

        End If
        LabelVisCheckLine()
        If Not blnDialogOK Then Exit Sub

        'Save status
        If blnCamp_TE Then
            blnCallsignSaved = False
        Else
            blnMissionSaved = False
        End If
        ' Check_Saved_Status runs only after a change, once the matching flag has been cleared.
        Check_Saved_Status()
    End Sub

End Class
