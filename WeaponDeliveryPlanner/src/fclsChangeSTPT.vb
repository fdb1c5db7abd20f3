' A dialog edits one steerpoint's north and east coordinates, elevation and action. Callers set
' the properties before showing it, Load copies them into the controls, and Apply writes the
' edited texts back into the same properties and sets DialogResult to OK. CheckCoords runs
' whenever a coordinate field loses focus and again inside Apply. It carries minutes of 60 or more
' into the degrees and rejects non-zero values below the theater origin. Cancel closes the dialog
' without copying the fields back.
Imports BMSUtils

Public Class fclsChangeSTPT

    ''' <summary>
    ''' Supplies the action names that Load puts into the action list.
    ''' </summary>
    Private L As New CampLib

    ''' <summary>
    ''' When False, Load disposes the action combo box.
    ''' </summary>
    Public Property Version As Boolean
    Public Property STPT_Nr As Integer
    Public Property STPT_N As String
    Public Property STPT_E As String
    Public Property STPT_Elv As String
    Public Property STPT_Act As String

#Region "Events"

    Private Sub fclsChangeSTPT_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Evtl. Actions herausnehmen
        If Version = False Then
            cboAction.Dispose()
        End If

        Me.lblSTPT.Text = "STPT: " & STPT_Nr
        Me.mxtSTPT_N.Text = STPT_N
        Me.mxtSTPT_E.Text = STPT_E
        Me.mxtSTPT_elv.Text = STPT_Elv

        'ComboBox befüllen
        Me.cboAction.Items.Clear()
        Me.cboAction.Items.Add("")
        Me.cboAction.Items.Add("Precision")
        ' Adds entries 0 to 26, which is 27 action names, after the blank entry and "Precision".
        For i = 0 To 26
            cboAction.Items.Add(L.ActionString(i))
        Next i
        ' Sorting happens after all items are added. SelectedItem is then matched by value, so the
        ' preselection does not depend on where STPT_Act ends up in the list.
        cboAction.Sorted = True
        cboAction.SelectedItem = STPT_Act
        mxtSTPT_N.Select()
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        ' All-zero texts count as "unset", and CheckCoords skips its theater check for a value of
        ' zero.
        mxtSTPT_N.Text = "00,00.000"
        mxtSTPT_E.Text = "000,00.000"
        mxtSTPT_elv.Text = "0000"
        cboAction.SelectedItem = ""
    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        Apply()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub mxtSTPT_N_GotFocus(sender As Object, e As System.EventArgs) Handles mxtSTPT_N.GotFocus
        mxtSTPT_N.SelectAll()
    End Sub

    Private Sub mxtSTPT_N_Leave(sender As Object, e As System.EventArgs) Handles mxtSTPT_N.Leave
        CheckCoords()
    End Sub

    Private Sub mxtSTPT_E_GotFocus(sender As Object, e As System.EventArgs) Handles mxtSTPT_E.GotFocus
        mxtSTPT_E.SelectAll()
    End Sub

    Private Sub mxtSTPT_E_Leave(sender As Object, e As System.EventArgs) Handles mxtSTPT_E.Leave
        CheckCoords()
    End Sub

    Private Sub mxtSTPT_elv_GotFocus(sender As Object, e As System.EventArgs) Handles mxtSTPT_elv.GotFocus
        mxtSTPT_elv.SelectAll()
    End Sub
#End Region

#Region "Uebernahme"

    Private Function CheckCoords() As Boolean
        'Pruefung Abstand STPT
        Dim STPT_N As String = mxtSTPT_N.Text
        Dim STPT_E As String = mxtSTPT_E.Text
        Dim X As Double
        Dim Y As Double
        Dim Counter As Integer
        Dim DegX As Integer
        Dim DegY As Integer

        Try
            'Grad - minuten - Sekunden --> Grad - Minuten
            Counter = InStr(STPT_N, ",")
            DegX = Mid(STPT_N, 1, Counter - 1)
            Dim MinX As Double = Mid(STPT_N, Counter + 1, Len(STPT_N))
            If MinX >= 60 Then
                MinX = MinX - 60
                DegX = DegX + 1
                STPT_N = Format(DegX, "00") & "," & Format(MinX, "00.000")
                Me.mxtSTPT_N.Text = STPT_N
                X = STPT_N
            Else
                X = mxtSTPT_N.Text
            End If
        Catch
        End Try
        Try
            Counter = InStr(STPT_E, ",")
            DegY = Mid(STPT_E, 1, Counter - 1)
            Dim MinY As Double = Mid(STPT_E, Counter + 1, Len(STPT_E))
            If MinY >= 60 Then
                MinY = MinY - 60
                DegY = DegY + 1
                STPT_E = Format(DegY, "000") & "," & Format(MinY, "00.000")
                Me.mxtSTPT_E.Text = STPT_E
                Y = STPT_E
            Else
                Y = mxtSTPT_E.Text
            End If
        Catch
        End Try

        ' Only a lower bound is tested, and zero always passes. North is checked first, so one
        ' call shows at most one warning.
        If (X <> 0 AndAlso X < fclsMain.FALCON_ORIGIN_LAT) Then
            MessageBox.Show("Coordinate was not inside the theater. Try again or use 00,00.000 to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.mxtSTPT_N.Text = "00,00.000"
            Me.mxtSTPT_N.Focus()
            Return False
        ElseIf (Y <> 0 AndAlso Y < fclsMain.FALCON_ORIGIN_LONG) Then
            MessageBox.Show("Coordinate was not inside the theater. Try again or use 000,00.000 to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.mxtSTPT_E.Text = "000,00.000"
            Me.mxtSTPT_E.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' On failure the dialog stays open, with the rejected field reset and focused.
    ''' </summary>
    Private Sub Apply()
        If CheckCoords() = False Then
            Exit Sub
        End If
        'Pruefung Elevation
        If mxtSTPT_elv.Text = "" Then mxtSTPT_elv.Text = 0

        ' If the user answers No, the non-precision action is kept and the dialog still closes
        ' with OK.
        If cboAction.SelectedItem <> "Precision" Then
            If MessageBox.Show("The STPT is not set to a precision stpt." & vbCrLf & "The change will not have effect in Falcon," & vbCrLf & "do you want to change it to a precision stpt?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                cboAction.SelectedItem = "Precision"
            End If
        End If

        ' These texts may already have been normalised by CheckCoords.
        STPT_N = Me.mxtSTPT_N.Text
        STPT_E = Me.mxtSTPT_E.Text
        STPT_Elv = Me.mxtSTPT_elv.Text
        STPT_Act = cboAction.SelectedItem
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region

End Class
