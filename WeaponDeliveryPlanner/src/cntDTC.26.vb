' Handles the MFD settings of this user control. For each of four MFDs there are three-box Left,
' Center and Right groups for the DGFT and S_J modes, and each group writes 2, 1 or 0 into the
' matching Csel entry of fclsMain.CampMFD. The bullseye box sets
' fclsMain.CampBullsEye.BullseyeInfoOnMFD. Checking a group box, or any bullseye change, clears
' blnCallsignSaved and calls Check_Saved_Status. LoadMFD first makes sure the file has an [MFD]
' line, rewriting it if needed, then clears settings, reads the MFD and bullseye sections and
' calls FillMFD, while SaveMFD writes those same two sections. MfdToInteger and MfdToString
' convert between page names and numeric codes, using one of two tables chosen from
' fclsMain.MinorPart and Build.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Center box for DGFT on MFD1: checking it unchecks Left and Right and stores 1. Unchecking
    ''' the siblings raises their own CheckedChanged events, but those handlers act only when their
    ''' box is Checked, so they return at once and nothing loops. Unchecking a box directly takes no
    ''' branch, so Csel keeps its last value and the saved flag is not touched.
    ''' </summary>
    Private Sub chbDGFT_MFD1_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD1_Center.CheckedChanged
        If chbDGFT_MFD1_Center.CheckState = CheckState.Checked Then
            chbDGFT_MFD1_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD1_Right.CheckState = CheckState.Unchecked
            ' In every group here Left stores 2, Center 1 and Right 0.
            fclsMain.CampMFD.DGF(0).Csel = 1
            ' Cleared before Check_Saved_Status so the status check sees this edit as not yet
            ' saved.
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' Right box for DGFT on MFD1, storing 0 by the same pattern.
    ''' </summary>
    Private Sub chbDGFT_MFD1_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD1_Right.CheckedChanged
        If chbDGFT_MFD1_Right.CheckState = CheckState.Checked Then
            chbDGFT_MFD1_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD1_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(0).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' MFD2 maps to DGF(1); the array index is the MFD number minus one in each handler here.
    ''' </summary>
    Private Sub chbDGFT_MFD2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD2_Left.CheckedChanged
        If chbDGFT_MFD2_Left.CheckState = CheckState.Checked Then
            chbDGFT_MFD2_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(1).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbDGFT_MFD2_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD2_Center.CheckedChanged
        If chbDGFT_MFD2_Center.CheckState = CheckState.Checked Then
            chbDGFT_MFD2_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(1).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbDGFT_MFD2_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD2_Right.CheckedChanged
        If chbDGFT_MFD2_Right.CheckState = CheckState.Checked Then
            chbDGFT_MFD2_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD2_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(1).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' MFD3 writes DGF(2) with the same Left, Center, Right mapping.
    ''' </summary>
    Private Sub chbDGFT_MFD3_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD3_Left.CheckedChanged
        If chbDGFT_MFD3_Left.CheckState = CheckState.Checked Then
            chbDGFT_MFD3_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(2).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbDGFT_MFD3_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD3_Center.CheckedChanged
        If chbDGFT_MFD3_Center.CheckState = CheckState.Checked Then
            chbDGFT_MFD3_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(2).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbDGFT_MFD3_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD3_Right.CheckedChanged
        If chbDGFT_MFD3_Right.CheckState = CheckState.Checked Then
            chbDGFT_MFD3_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD3_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(2).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub


    ''' <summary>
    ''' Index 3 needs DGF to hold at least four entries, or this handler throws when the box is
    ''' checked.
    ''' </summary>
    Private Sub chbDGFT_MFD4_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD4_Left.CheckedChanged
        If chbDGFT_MFD4_Left.CheckState = CheckState.Checked Then
            chbDGFT_MFD4_Center.CheckState = CheckState.Unchecked
            chbDGFT_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(3).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbDGFT_MFD4_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD4_Center.CheckedChanged
        If chbDGFT_MFD4_Center.CheckState = CheckState.Checked Then
            chbDGFT_MFD4_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(3).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbDGFT_MFD4_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDGFT_MFD4_Right.CheckedChanged
        If chbDGFT_MFD4_Right.CheckState = CheckState.Checked Then
            chbDGFT_MFD4_Left.CheckState = CheckState.Unchecked
            chbDGFT_MFD4_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.DGF(3).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' The S_J groups repeat the DGFT pattern exactly, writing fclsMain.CampMFD.S_J with the same
    ''' index and Csel mapping.
    ''' </summary>
    Private Sub chbSJ_MFD1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD1_Left.CheckedChanged
        If chbSJ_MFD1_Left.CheckState = CheckState.Checked Then
            chbSJ_MFD1_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(0).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD1_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD1_Center.CheckedChanged
        If chbSJ_MFD1_Center.CheckState = CheckState.Checked Then
            chbSJ_MFD1_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD1_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(0).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD1_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD1_Right.CheckedChanged
        If chbSJ_MFD1_Right.CheckState = CheckState.Checked Then
            chbSJ_MFD1_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD1_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(0).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub


    Private Sub chbSJ_MFD2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD2_Left.CheckedChanged
        If chbSJ_MFD2_Left.CheckState = CheckState.Checked Then
            chbSJ_MFD2_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(1).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD2_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD2_Center.CheckedChanged
        If chbSJ_MFD2_Center.CheckState = CheckState.Checked Then
            chbSJ_MFD2_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD2_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(1).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD2_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD2_Right.CheckedChanged
        If chbSJ_MFD2_Right.CheckState = CheckState.Checked Then
            chbSJ_MFD2_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD2_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(1).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD3_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD3_Left.CheckedChanged
        If chbSJ_MFD3_Left.CheckState = CheckState.Checked Then
            chbSJ_MFD3_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(2).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD3_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD3_Center.CheckedChanged
        If chbSJ_MFD3_Center.CheckState = CheckState.Checked Then
            chbSJ_MFD3_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD3_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(2).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD3_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD3_Right.CheckedChanged
        If chbSJ_MFD3_Right.CheckState = CheckState.Checked Then
            chbSJ_MFD3_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD3_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(2).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD4_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD4_Left.CheckedChanged
        If chbSJ_MFD4_Left.CheckState = CheckState.Checked Then
            chbSJ_MFD4_Center.CheckState = CheckState.Unchecked
            chbSJ_MFD4_Right.CheckState = CheckState.Unchecked
            ' As with DGF, index 3 needs S_J to hold at least four entries.
            fclsMain.CampMFD.S_J(3).Csel = 2
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD4_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD4_Center.CheckedChanged
        If chbSJ_MFD4_Center.CheckState = CheckState.Checked Then
            chbSJ_MFD4_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD4_Right.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(3).Csel = 1
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    Private Sub chbSJ_MFD4_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSJ_MFD4_Right.CheckedChanged
        If chbSJ_MFD4_Right.CheckState = CheckState.Checked Then
            chbSJ_MFD4_Left.CheckState = CheckState.Unchecked
            chbSJ_MFD4_Center.CheckState = CheckState.Unchecked
            fclsMain.CampMFD.S_J(3).Csel = 0
            Me.blnCallsignSaved = False
            Check_Saved_Status()
        End If
    End Sub

    ''' <summary>
    ''' Only Checked turns BullseyeInfoOnMFD on, while Unchecked and Indeterminate both turn it off.
    ''' Unlike the MFD groups, every change here marks the settings unsaved, including unchecking.
    ''' </summary>
    Private Sub chbBullseye_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbBullseye.CheckedChanged
        If chbBullseye.CheckState = CheckState.Checked Then
            fclsMain.CampBullsEye.BullseyeInfoOnMFD = True
        ElseIf chbBullseye.CheckState = CheckState.Unchecked Then
            fclsMain.CampBullsEye.BullseyeInfoOnMFD = False
        Else
            fclsMain.CampBullsEye.BullseyeInfoOnMFD = False
        End If
        Me.blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSave_MFD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave_MFD.Click
        ' Hands the "mfd" kind to Save_File; this handler leaves the saved flag as it is.
        Save_File("mfd")
    End Sub

    Private Sub btnLoad_MFD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad_MFD.Click
        Open_File("mfd")
        ' Cleared after the load, so settings just read from a file still count as unsaved until
        ' saved again.
        Me.blnCallsignSaved = False
        Check_Saved_Status()
    End Sub

    Private Sub btnSaveDtcMfd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveDtcMfd.Click
        ' Passes True to SaveCallsign_DTC on the main form; nothing local changes here.
        fclsMain.SaveCallsign_DTC(True)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.ClearAllSettings()
    End Sub

#Region "Shared Function -> MFD <-> String"

    ''' <summary>
    ''' Maps a page name to its numeric code. The newer table adds TCN at 9, moves HSD through HUD
    ''' up by one and HAD from 15 to 16, so "HSD" gives 10 there and 9 in the older table. Names not
    ''' listed give 0, including "TCN" under the older table.
    ''' </summary>
    Private Function MfdToInteger(ByVal Name As String) As Integer
        Dim Number As Integer

        ' VB's And evaluates both sides, and both must hold: MinorPart 35 with Build 16000 falls
        ' to the older table. This test must match the one in MfdToString, or codes would not
        ' convert back to the same names.
        If fclsMain.MinorPart >= 34 And fclsMain.Build > 16500 Then
            Select Case Name
                Case "TFR"
                    Number = 2
                Case "FLIR"
                    Number = 3
                Case "TEST"
                    Number = 4
                Case "DTE"
                    Number = 5
                Case "FLCS"
                    Number = 6
                Case "WPN"
                    Number = 7
                Case "TGP"
                    Number = 8
                Case "TCN"
                    Number = 9
                Case "HSD"
                    Number = 10
                Case "FCR"
                    Number = 11
                Case "SMS"
                    Number = 12
                Case "RWR"
                    Number = 13
                Case "HUD"
                    Number = 14
                Case "HAD"
                    Number = 16
                Case Else
                    Number = 0
            End Select
            Return Number
        Else
            Select Case Name
                Case "TFR"
                    Number = 2
                Case "FLIR"
                    Number = 3
                Case "TEST"
                    Number = 4
                Case "DTE"
                    Number = 5
                Case "FLCS"
                    Number = 6
                Case "WPN"
                    Number = 7
                Case "TGP"
                    Number = 8
                Case "HSD"
                    Number = 9
                Case "FCR"
                    Number = 10
                Case "SMS"
                    Number = 11
                Case "RWR"
                    Number = 12
                Case "HUD"
                    Number = 13
                Case "HAD"
                    Number = 15
                Case Else
                    Number = 0
            End Select
            Return Number
        End If
    End Function

    ''' <summary>
    ''' Inverse of MfdToInteger under the same condition: each listed code returns its name, while
    ''' 0, 1 and any unlisted code return an empty string, for example 15 under the newer table or
    ''' 14 under the older one. A listed name passed through MfdToInteger and back returns
    ''' unchanged; an unknown name comes back empty.
    ''' </summary>
    Private Function MfdToString(ByVal Number As Integer) As String
        If fclsMain.MinorPart >= 34 And fclsMain.Build > 16500 Then
            Select Case Number
                Case 0
                    Return ""
                Case 2
                    Return "TFR"
                Case 3
                    Return "FLIR"
                Case 4
                    Return "TEST"
                Case 5
                    Return "DTE"
                Case 6
                    Return "FLCS"
                Case 7
                    Return "WPN"
                Case 8
                    Return "TGP"
                Case 9
                    Return "TCN"
                Case 10
                    Return "HSD"
                Case 11
                    Return "FCR"
                Case 12
                    Return "SMS"
                Case 13
                    Return "RWR"
                Case 14
                    Return "HUD"
                Case 16
                    Return "HAD"
                Case Else
                    Return ""
            End Select
        Else
            Select Case Number
                Case 0
                    Return ""
                Case 2
                    Return "TFR"
                Case 3
                    Return "FLIR"
                Case 4
                    Return "TEST"
                Case 5
                    Return "DTE"
                Case 6
                    Return "FLCS"
                Case 7
                    Return "WPN"
                Case 8
                    Return "TGP"
                Case 9
                    Return "HSD"
                Case 10
                    Return "FCR"
                Case 11
                    Return "SMS"
                Case 12
                    Return "RWR"
                Case 13
                    Return "HUD"
                Case 15
                    Return "HAD"
                Case Else
                    Return ""
            End Select
        End If
    End Function

#End Region

    ''' <summary>
    ''' Writes the MFD section and then the bullseye section to fName through a new clsSaveDTC;
    ''' LoadMFD reads the same two sections back in that order.
    ''' </summary>
    Private Sub SaveMFD(ByVal fName As String)
        Dim MFD As New clsSaveDTC
        MFD.SaveCallsign_MFD(fName)
        Call MFD.SaveCallsign_Bullseye(fName)
    End Sub

    ''' <summary>
    ''' Order matters: the header check may rewrite fName, so it runs before clsLoadDTC reads the
    ''' file. Settings are cleared before the two reads, and FillMFD runs only after both have
    ''' finished.
    ''' </summary>
    Private Sub LoadMFD(ByVal fName As String)
        Dim IsMFDHeader As Boolean
        ' The load goes on the same way whether the header was found or added; a write failure
        ' inside the check throws and ends the load before anything is cleared.
        IsMFDHeader = CheckMfdHeader(fName)

        Dim MFD As New clsLoadDTC
        ClearAllSettings()
        Call MFD.GetCallsignMFD(fName)
        Call MFD.GetCallsignBullseye(fName)
        Me.FillMFD()
    End Sub

    ''' <summary>
    ''' Scans fName for a line equal to "[MFD]" and returns True if one exists anywhere. If none is
    ''' found it rewrites the file with "[MFD]" as its first line, followed by the original lines,
    ''' and returns False, so False means the file was changed. A read failure ends the scan without
    ''' an error; a write failure is rethrown.
    ''' </summary>
    Private Function CheckMfdHeader(ByVal fName As String) As Boolean
        Dim fileStream As New System.IO.FileStream(fName, IO.FileMode.Open, IO.FileAccess.Read)
        Dim fileReader As New System.IO.StreamReader(fileStream)
        Dim MFDheader As Boolean = False
        ' Starts with one slot and grows by one before each line is stored at index i, so it has
        ' one more slot than lines read. Three lines give length 4, with indexes 0 to 2 filled and
        ' index 3 left Nothing.
        Dim WholeFile(0) As String
        Dim i As Integer = 0

        Try
            While Not fileReader.EndOfStream
                Array.Resize(WholeFile, WholeFile.Length + 1)
                WholeFile(i) = fileReader.ReadLine()
                ' Whole-line exact match: a line with spaces around the brackets does not count.
                If WholeFile(i) = "[MFD]" Then
                    MFDheader = True
                End If
                i += 1
            End While
        Catch Ex As Exception

        End Try
        ' The read stream has to be closed before File.CreateText opens the same path for writing,
        ' since the open read handle would otherwise clash with it.
        fileStream.Flush()
        fileStream.Close()

        If MFDheader = False Then
            Dim newFile As String = "[MFD]"
            ' Each stored line is preceded by vbNewLine, and the trailing Nothing slot joins as an
            ' empty string. A three-line file therefore becomes [MFD], the three lines and a final
            ' line break.
            For x = 0 To WholeFile.Length - 1
                newFile = newFile & vbNewLine & WholeFile(x)
            Next
            ' Write errors reach the caller, so the load does not go on.
            Try
                ' CreateText replaces the existing contents of fName rather than appending to
                ' them.
                Dim writer As System.IO.StreamWriter = System.IO.File.CreateText(fName)
                writer.Write(newFile)
                writer.Flush()
                writer.Dispose()
            Catch ex As Exception
                Throw
            End Try

        End If

        ' True only when the header was already present, in which case the file is left as it was.
        Return MFDheader

    End Function
End Class
