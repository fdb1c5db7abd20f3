''' <summary>
''' Edits one pre-planned threat. The threat is picked from the ppt.ini list (fclsMain.PPT), which
''' gives its code and range; the caller reads the result from the properties after OK.
''' </summary>
Public Class fclsChangePPT

    Public Property Version As Boolean
    Public Property PPT_Nr As Integer
    Public Property PPT_N As String
    Public Property PPT_E As String
    Public Property PPT_Elv As String
    Public Property PPT_Name As String
    Public Property PPT_Rng As Single
    Public Property PPT_Code As String

    Private Sub fclsChangePPT_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblPPT.Text = "PPT: " & PPT_Nr
        mxtPPT_N.Text = PPT_N
        mxtPPT_E.Text = PPT_E
        mxtPPT_elv.Text = Replace(PPT_Elv, "-", "")
        cboName.Items.Clear()
        For i = 0 To fclsMain.PPT.Length - 1
            cboName.Items.Add(fclsMain.PPT(i).Name)
        Next
        cboName.Text = PPT_Name
        mxtPPT_N.Select()
    End Sub

    Private Sub cboName_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboName.SelectedIndexChanged
        If cboName.SelectedIndex < 0 Then Exit Sub
        txtRange.Text = CStr(fclsMain.PPT(cboName.SelectedIndex).Range)
        PPT_Code = fclsMain.PPT(cboName.SelectedIndex).Code
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        mxtPPT_N.Text = "00,00.000"
        mxtPPT_E.Text = "000,00.000"
        mxtPPT_elv.Text = "00000"
        cboName.Text = ""
        txtRange.Text = "0"
        PPT_Code = ""
    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        ' The coordinates are checked first, as in the other change dialogs; a wrong one is not
        ' taken.
        If CheckCoords() = False Then
            Me.DialogResult = DialogResult.None
            Exit Sub
        End If
        PPT_N = mxtPPT_N.Text
        PPT_E = mxtPPT_E.Text
        PPT_Elv = If(IsNumeric(mxtPPT_elv.Text), mxtPPT_elv.Text, "0")
        PPT_Name = cboName.Text
        ' The box shows nautical miles; the DTC tables keep PPT ranges in feet.
        PPT_Rng = If(IsNumeric(txtRange.Text), CSng(CDbl(txtRange.Text) * clsPhyconst.NM_TO_FT), 0)
    End Sub

    ''' <summary>
    ''' As in the other change dialogs, a coordinate that is set (not 0) but lies below the
    ''' theater's origin is reset to zero with a message, and False is returned.
    ''' </summary>
    Private Function CheckCoords() As Boolean
        Dim Boxes() As MaskedTextBox = {mxtPPT_N, mxtPPT_E}
        Dim Origin() As Double = {fclsMain.FALCON_ORIGIN_LAT, fclsMain.FALCON_ORIGIN_LONG}
        For i As Integer = 0 To 1
            Dim Value As Double = If(IsNumeric(Boxes(i).Text), CDbl(Boxes(i).Text), 0)
            If Value <> 0 AndAlso Value < Origin(i) Then
                MessageBox.Show("Coordinate was not inside the theater. Try again or use " & Boxes(i).Mask & " to reset the coordinate", "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Boxes(i).Text = Boxes(i).Mask
                Boxes(i).Focus()
                Return False
            End If
        Next
        Return True
    End Function

End Class
