Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handles steerpoint 17. The eight handlers differ only in the steerpoint number, the labels
    ''' they use and the table row. A change to one has to be repeated in all eight.
    ''' </summary>
    Private Sub btnChange_17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_17.Click
        ' Starts as False, so the labels and tables stay as they are unless ChangeSTPT sets it.
        Dim blnChange As Boolean
        ' A new Schritt is built on every click, so nothing from an earlier click or from another
        ' steerpoint's handler can leak into the values handed to ChangeSTPT.
        Dim Schritt As New fclsMain.Camp_STPT
        ' Nr is the only field set from a literal rather than a label, and it must agree with the
        ' label suffix and the row index used below: 17, labels ending in 17, row 16.
        Schritt.Nr = 17
        ' North and East are passed on as the label text, with no parsing or checking here, so
        ' whatever format the labels hold goes into Schritt unchanged.
        Schritt.North = lblSTPT_N_17.Text
        Schritt.East = lblSTPT_E_17.Text
        ' CSng uses the current culture and throws on an empty or non-numeric label. The value is
        ' written back with CStr under the same culture, so the next click can read it again.
        Schritt.FalconZ = CSng(lblElv_17.Text)
        ' The elevation is converted before this line, so a label that CSng cannot read stops the
        ' handler there, before the action is read, before ChangeSTPT runs and before
        ' LabelVisCheckSTPT.
        Schritt.Action = L.ActionInteger(lblAction17.Text)
        ' FalconX and FalconY are not taken from any label. The values stored in the tables below
        ' come only from what ChangeSTPT leaves in Schritt.
        ChangeSTPT(Schritt, blnChange)
        ' The label updates and the table writes are both inside this test, so when blnChange
        ' stays False the screen and both tables keep their old values.
        If blnChange Then
            ' The labels are rewritten before the table, so they change no matter which of the two
            ' tables receives the row.
            lblSTPT_N_17.Text = Schritt.North
            lblSTPT_E_17.Text = Schritt.East
            ' For example, a FalconZ of 1500 becomes "1500" with no decimals, and that text is
            ' what the next CSng on this label reads back.
            lblElv_17.Text = CStr(Schritt.FalconZ)
            ' The label shows the action as a name. The next click turns it back into a code with
            ' L.ActionInteger.
            lblAction17.Text = L.ActionString(Schritt.Action)
            ' Table rows are zero-based: steerpoint 17 is row 16. Each handler uses its steerpoint
            ' number minus one.
            If blnCamp_TE Then
                ' Only one table is written per click, chosen by blnCamp_TE; the row in the other
                ' table keeps its previous contents.
                fclsMain.tblCampSTPT(16).North = Schritt.North
                fclsMain.tblCampSTPT(16).East = Schritt.East
                fclsMain.tblCampSTPT(16).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(16).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(16).FalconZ = Schritt.FalconZ
                ' The campaign table keeps the action as the integer code.
                fclsMain.tblCampSTPT(16).Action = Schritt.Action
            Else
                ' The mission branch writes the same five values as the campaign branch, so the
                ' two rows differ only in how the action is stored.
                fclsMain.tblMissionSTPT(16).North = Schritt.North
                fclsMain.tblMissionSTPT(16).East = Schritt.East
                fclsMain.tblMissionSTPT(16).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(16).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(16).FalconZ = Schritt.FalconZ
                ' The mission table keeps the action as the text of the integer code (code 3 is
                ' stored as "3"), not as the name shown in the label.
                fclsMain.tblMissionSTPT(16).Action = CStr(Schritt.Action)
            End If
        End If
        ' Runs whether or not anything was changed.
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 18 and table row 17.
    ''' </summary>
    Private Sub btnChange_18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_18.Click
        ' Declared without a value, so it is False unless ChangeSTPT sets it, exactly as in the
        ' steerpoint 17 handler.
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 18 pairs with labels ending in 18 and with row 17; copying this block for
        ' another steerpoint means changing all three together.
        Schritt.Nr = 18
        Schritt.North = lblSTPT_N_18.Text
        Schritt.East = lblSTPT_E_18.Text
        ' CSng("250") gives 250, while an empty label raises InvalidCastException and leaves this
        ' steerpoint untouched.
        Schritt.FalconZ = CSng(lblElv_18.Text)
        Schritt.Action = L.ActionInteger(lblAction18.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_18.Text = Schritt.North
            lblSTPT_E_18.Text = Schritt.East
            ' The elevation goes back to the label as text, so the next click on this button
            ' converts it again.
            lblElv_18.Text = CStr(Schritt.FalconZ)
            lblAction18.Text = L.ActionString(Schritt.Action)
            If blnCamp_TE Then
                ' Row 17 belongs to steerpoint 18; an index that is off by one would overwrite the
                ' neighbouring steerpoint's row in this table.
                fclsMain.tblCampSTPT(17).North = Schritt.North
                fclsMain.tblCampSTPT(17).East = Schritt.East
                fclsMain.tblCampSTPT(17).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(17).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(17).FalconZ = Schritt.FalconZ
                fclsMain.tblCampSTPT(17).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(17).North = Schritt.North
                fclsMain.tblMissionSTPT(17).East = Schritt.East
                fclsMain.tblMissionSTPT(17).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(17).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(17).FalconZ = Schritt.FalconZ
                ' CStr turns action code 12 into "12", so the mission table holds digits while the
                ' label holds the name.
                fclsMain.tblMissionSTPT(17).Action = CStr(Schritt.Action)
            End If
        End If
        ' Called on every click, even when blnChange is False.
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 19 and table row 18.
    ''' </summary>
    Private Sub btnChange_19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_19.Click
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 19 is read from the labels ending in 19 and written to row 18.
        Schritt.Nr = 19
        Schritt.North = lblSTPT_N_19.Text
        Schritt.East = lblSTPT_E_19.Text
        Schritt.FalconZ = CSng(lblElv_19.Text)
        Schritt.Action = L.ActionInteger(lblAction19.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_19.Text = Schritt.North
            lblSTPT_E_19.Text = Schritt.East
            lblElv_19.Text = CStr(Schritt.FalconZ)
            lblAction19.Text = L.ActionString(Schritt.Action)
            ' The same blnCamp_TE test picks the target table in every handler, so switching it
            ' between clicks sends later changes to the other table.
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(18).North = Schritt.North
                fclsMain.tblCampSTPT(18).East = Schritt.East
                fclsMain.tblCampSTPT(18).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(18).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(18).FalconZ = Schritt.FalconZ
                fclsMain.tblCampSTPT(18).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(18).North = Schritt.North
                fclsMain.tblMissionSTPT(18).East = Schritt.East
                fclsMain.tblMissionSTPT(18).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(18).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(18).FalconZ = Schritt.FalconZ
                ' Digits, not the label's name, are stored here, in the same way as for every
                ' other steerpoint in this group.
                fclsMain.tblMissionSTPT(18).Action = CStr(Schritt.Action)
            End If
        End If
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 20 and table row 19.
    ''' </summary>
    Private Sub btnChange_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_20.Click
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 20 maps to row 19 below.
        Schritt.Nr = 20
        Schritt.North = lblSTPT_N_20.Text
        Schritt.East = lblSTPT_E_20.Text
        Schritt.FalconZ = CSng(lblElv_20.Text)
        Schritt.Action = L.ActionInteger(lblAction20.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_20.Text = Schritt.North
            lblSTPT_E_20.Text = Schritt.East
            ' The label receives whatever FalconZ holds after ChangeSTPT, not the value read from
            ' the label before the call.
            lblElv_20.Text = CStr(Schritt.FalconZ)
            lblAction20.Text = L.ActionString(Schritt.Action)
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(19).North = Schritt.North
                fclsMain.tblCampSTPT(19).East = Schritt.East
                fclsMain.tblCampSTPT(19).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(19).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(19).FalconZ = Schritt.FalconZ
                ' The campaign row stores the integer code directly, with no CStr, unlike the
                ' mission branch below.
                fclsMain.tblCampSTPT(19).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(19).North = Schritt.North
                fclsMain.tblMissionSTPT(19).East = Schritt.East
                fclsMain.tblMissionSTPT(19).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(19).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(19).FalconZ = Schritt.FalconZ
                fclsMain.tblMissionSTPT(19).Action = CStr(Schritt.Action)
            End If
        End If
        ' Runs after the labels have been refreshed, so it sees the new values when a change was
        ' made.
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 21 and table row 20.
    ''' </summary>
    Private Sub btnChange_21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_21.Click
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 21 maps to row 20 below.
        Schritt.Nr = 21
        Schritt.North = lblSTPT_N_21.Text
        Schritt.East = lblSTPT_E_21.Text
        Schritt.FalconZ = CSng(lblElv_21.Text)
        Schritt.Action = L.ActionInteger(lblAction21.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_21.Text = Schritt.North
            lblSTPT_E_21.Text = Schritt.East
            lblElv_21.Text = CStr(Schritt.FalconZ)
            lblAction21.Text = L.ActionString(Schritt.Action)
            If blnCamp_TE Then
                ' North and East are copied as the same strings the labels now show, so the label
                ' and the table row match after the click.
                fclsMain.tblCampSTPT(20).North = Schritt.North
                fclsMain.tblCampSTPT(20).East = Schritt.East
                fclsMain.tblCampSTPT(20).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(20).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(20).FalconZ = Schritt.FalconZ
                fclsMain.tblCampSTPT(20).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(20).North = Schritt.North
                fclsMain.tblMissionSTPT(20).East = Schritt.East
                fclsMain.tblMissionSTPT(20).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(20).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(20).FalconZ = Schritt.FalconZ
                fclsMain.tblMissionSTPT(20).Action = CStr(Schritt.Action)
            End If
        End If
        ' Called on both the changed and the unchanged path.
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 22 and table row 21.
    ''' </summary>
    Private Sub btnChange_22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_22.Click
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 22 maps to row 21 below.
        Schritt.Nr = 22
        Schritt.North = lblSTPT_N_22.Text
        Schritt.East = lblSTPT_E_22.Text
        Schritt.FalconZ = CSng(lblElv_22.Text)
        Schritt.Action = L.ActionInteger(lblAction22.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_22.Text = Schritt.North
            lblSTPT_E_22.Text = Schritt.East
            lblElv_22.Text = CStr(Schritt.FalconZ)
            lblAction22.Text = L.ActionString(Schritt.Action)
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(21).North = Schritt.North
                fclsMain.tblCampSTPT(21).East = Schritt.East
                ' FalconX and FalconY are stored from Schritt as ChangeSTPT left them.
                fclsMain.tblCampSTPT(21).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(21).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(21).FalconZ = Schritt.FalconZ
                fclsMain.tblCampSTPT(21).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(21).North = Schritt.North
                fclsMain.tblMissionSTPT(21).East = Schritt.East
                fclsMain.tblMissionSTPT(21).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(21).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(21).FalconZ = Schritt.FalconZ
                ' The action is stored as the text of the integer code.
                fclsMain.tblMissionSTPT(21).Action = CStr(Schritt.Action)
            End If
        End If
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 23 and table row 22.
    ''' </summary>
    Private Sub btnChange_23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_23.Click
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 23 maps to row 22 below.
        Schritt.Nr = 23
        Schritt.North = lblSTPT_N_23.Text
        Schritt.East = lblSTPT_E_23.Text
        Schritt.FalconZ = CSng(lblElv_23.Text)
        Schritt.Action = L.ActionInteger(lblAction23.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_23.Text = Schritt.North
            lblSTPT_E_23.Text = Schritt.East
            lblElv_23.Text = CStr(Schritt.FalconZ)
            lblAction23.Text = L.ActionString(Schritt.Action)
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(22).North = Schritt.North
                fclsMain.tblCampSTPT(22).East = Schritt.East
                fclsMain.tblCampSTPT(22).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(22).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(22).FalconZ = Schritt.FalconZ
                fclsMain.tblCampSTPT(22).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(22).North = Schritt.North
                fclsMain.tblMissionSTPT(22).East = Schritt.East
                fclsMain.tblMissionSTPT(22).FalconX = Schritt.FalconX
                ' Row 22 of the mission table receives the same five fields that the campaign
                ' branch writes.
                fclsMain.tblMissionSTPT(22).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(22).FalconZ = Schritt.FalconZ
                fclsMain.tblMissionSTPT(22).Action = CStr(Schritt.Action)
            End If
        End If
        ' Runs whether or not ChangeSTPT set blnChange.
        LabelVisCheckSTPT()
    End Sub
    ''' <summary>
    ''' Same steps as steerpoint 17, for steerpoint 24 and table row 23, the last row this panel
    ''' writes.
    ''' </summary>
    Private Sub btnChange_24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange_24.Click
        Dim blnChange As Boolean
        Dim Schritt As New fclsMain.Camp_STPT
        ' Steerpoint 24 maps to row 23, the last row this group of handlers touches; the labels
        ' used must end in 24.
        Schritt.Nr = 24
        Schritt.North = lblSTPT_N_24.Text
        Schritt.East = lblSTPT_E_24.Text
        ' This is the same culture-dependent conversion as in the other handlers, so a label
        ' written by CStr on this machine reads back under the same rules.
        Schritt.FalconZ = CSng(lblElv_24.Text)
        Schritt.Action = L.ActionInteger(lblAction24.Text)
        ChangeSTPT(Schritt, blnChange)
        If blnChange Then
            lblSTPT_N_24.Text = Schritt.North
            lblSTPT_E_24.Text = Schritt.East
            lblElv_24.Text = CStr(Schritt.FalconZ)
            lblAction24.Text = L.ActionString(Schritt.Action)
            If blnCamp_TE Then
                fclsMain.tblCampSTPT(23).North = Schritt.North
                fclsMain.tblCampSTPT(23).East = Schritt.East
                fclsMain.tblCampSTPT(23).FalconX = Schritt.FalconX
                fclsMain.tblCampSTPT(23).FalconY = Schritt.FalconY
                fclsMain.tblCampSTPT(23).FalconZ = Schritt.FalconZ
                ' The campaign table keeps the integer code for steerpoint 24.
                fclsMain.tblCampSTPT(23).Action = Schritt.Action
            Else
                fclsMain.tblMissionSTPT(23).North = Schritt.North
                fclsMain.tblMissionSTPT(23).East = Schritt.East
                fclsMain.tblMissionSTPT(23).FalconX = Schritt.FalconX
                fclsMain.tblMissionSTPT(23).FalconY = Schritt.FalconY
                fclsMain.tblMissionSTPT(23).FalconZ = Schritt.FalconZ
                ' The mission table keeps the text of the code, for example "5" for code 5.
                fclsMain.tblMissionSTPT(23).Action = CStr(Schritt.Action)
            End If
        End If
        ' Called on every click, changed or not.
        LabelVisCheckSTPT()
    End Sub
End Class
