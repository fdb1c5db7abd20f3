' Copies the campaign's electronic warfare settings in fclsMain.CampEWS into this control's check
' boxes, masked text boxes and combo boxes, and copies each program's comment into
' fclsMain.cntDataCard. FillEWS returns at once unless both this control and fclsMain report being
' loaded, so it is only useful once both are loaded. When the shared Program array is missing or
' shorter than six entries, FillEWS resizes it, which changes the campaign data itself and not
' just the display. Each of the six programs is filled in its own Try block, so a failure in one
' resets only that program's fields.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

#Region "EWS"
    Public Sub FillEWS()
        ' Or evaluates both flags, and both must be True. Until then the method leaves every
        ' control as it is.
        If blnLoaded = False Or fclsMain.blnLoaded = False Then
            Exit Sub
        End If

        ' Each setting maps to a two-state check box, and any value other than True leaves the box
        ' Unchecked.
        If fclsMain.CampEWS.Reqjam = True Then
            chbREQJAM.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chbREQJAM.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If fclsMain.CampEWS.Reqctr = True Then
            chbREQCTR.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chbREQCTR.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If fclsMain.CampEWS.Bingo = True Then
            chbBingo.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chbBingo.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If fclsMain.CampEWS.Fdbk = True Then
            chbFeedback.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chbFeedback.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' The bingo counts are assigned to Text with no formatting, so they appear as the plain
        ' number text of the stored values.
        mxtBingo_Flare.Text = fclsMain.CampEWS.FlareBingo
        mxtBingo_Chaff.Text = fclsMain.CampEWS.ChaffBingo

        'EWS program 1
        Try
            Dim aln As Integer = If(IsNothing(fclsMain.CampEWS.Program), 0, fclsMain.CampEWS.Program.Length)
            ' OrElse keeps Length from being read on Nothing. Array.Resize creates a six-entry
            ' array when Program is Nothing, or keeps the existing entries and pads the array to
            ' six with default values of the element type. An array longer than six is left alone,
            ' and only its first six entries are shown.
            If IsNothing(fclsMain.CampEWS.Program) OrElse fclsMain.CampEWS.Program.Length < 6 Then
                Array.Resize(fclsMain.CampEWS.Program, 6)
            End If

            ' Burst and salvo quantities are shown as stored, while the intervals on the lines
            ' that follow are converted.
            mxtBQ_C1.Text = fclsMain.CampEWS.Program(0).ChaffBQ
            ' Intervals are stored in thousandths and displayed in whole units with three
            ' decimals. For example, 1250 / 1000 gives "1.250", and 0 gives "0.000". The decimal
            ' separator comes from the current culture.
            mxtBI_C1.Text = Format(fclsMain.CampEWS.Program(0).ChaffBI / 1000, "#0.000")
            mxtSQ_C1.Text = fclsMain.CampEWS.Program(0).ChaffSQ
            mxtSI_C1.Text = Format(fclsMain.CampEWS.Program(0).ChaffSI / 1000, "#0.000")
            mxtBQ_F1.Text = fclsMain.CampEWS.Program(0).FlareBQ
            mxtBI_F1.Text = Format(fclsMain.CampEWS.Program(0).FlareBI / 1000, "#0.000")
            mxtSQ_F1.Text = fclsMain.CampEWS.Program(0).FlareSQ
            mxtSI_F1.Text = Format(fclsMain.CampEWS.Program(0).FlareSI / 1000, "#0.000")
            txtComment1.Text = fclsMain.CampEWS.Program(0).Comment
            ' The data card's strEws1 follows the comment loaded here. If this block fails before
            ' this line, the Catch does not touch strEws1, so it keeps its previous value.
            fclsMain.cntDataCard.strEws1 = fclsMain.CampEWS.Program(0).Comment
        Catch ex As Exception
            ' The fallback writes "0" rather than "0.000" to the interval boxes and clears the
            ' comment, so a failed program looks different from one whose stored values are zero.
            mxtBQ_C1.Text = CStr(0)
            mxtBI_C1.Text = CStr(0)
            mxtSQ_C1.Text = CStr(0)
            mxtSI_C1.Text = CStr(0)
            mxtBQ_F1.Text = CStr(0)
            mxtBI_F1.Text = CStr(0)
            mxtSQ_F1.Text = CStr(0)
            mxtSI_F1.Text = CStr(0)
            txtComment1.Text = ""
        End Try

        'EWS program 2
        Try
            ' Programs 2 to 6 repeat the same pattern with indexes 1 to 5. They rely on the resize
            ' above to make those indexes exist.
            mxtBQ_C2.Text = fclsMain.CampEWS.Program(1).ChaffBQ
            mxtBI_C2.Text = Format(fclsMain.CampEWS.Program(1).ChaffBI / 1000, "#0.000")
            mxtSQ_C2.Text = fclsMain.CampEWS.Program(1).ChaffSQ
            mxtSI_C2.Text = Format(fclsMain.CampEWS.Program(1).ChaffSI / 1000, "#0.000")
            mxtBQ_F2.Text = fclsMain.CampEWS.Program(1).FlareBQ
            mxtBI_F2.Text = Format(fclsMain.CampEWS.Program(1).FlareBI / 1000, "#0.000")
            mxtSQ_F2.Text = fclsMain.CampEWS.Program(1).FlareSQ
            mxtSI_F2.Text = Format(fclsMain.CampEWS.Program(1).FlareSI / 1000, "#0.000")
            txtComment2.Text = fclsMain.CampEWS.Program(1).Comment
            ' The comment for program 2 goes to strEws2. Each later block writes its own strEws
            ' field in the same way.
            fclsMain.cntDataCard.strEws2 = fclsMain.CampEWS.Program(1).Comment
        Catch ex As Exception
            mxtBQ_C2.Text = CStr(0)
            mxtBI_C2.Text = CStr(0)
            mxtSQ_C2.Text = CStr(0)
            mxtSI_C2.Text = CStr(0)
            mxtBQ_F2.Text = CStr(0)
            mxtBI_F2.Text = CStr(0)
            mxtSQ_F2.Text = CStr(0)
            mxtSI_F2.Text = CStr(0)
            txtComment2.Text = ""
        End Try

        'EWS program 3
        Try
            mxtBQ_C3.Text = fclsMain.CampEWS.Program(2).ChaffBQ
            mxtBI_C3.Text = Format(fclsMain.CampEWS.Program(2).ChaffBI / 1000, "#0.000")
            mxtSQ_C3.Text = fclsMain.CampEWS.Program(2).ChaffSQ
            mxtSI_C3.Text = Format(fclsMain.CampEWS.Program(2).ChaffSI / 1000, "#0.000")
            mxtBQ_F3.Text = fclsMain.CampEWS.Program(2).FlareBQ
            mxtBI_F3.Text = Format(fclsMain.CampEWS.Program(2).FlareBI / 1000, "#0.000")
            mxtSQ_F3.Text = fclsMain.CampEWS.Program(2).FlareSQ
            mxtSI_F3.Text = Format(fclsMain.CampEWS.Program(2).FlareSI / 1000, "#0.000")
            txtComment3.Text = fclsMain.CampEWS.Program(2).Comment
            ' Index 2 feeds strEws3. The Catch below it resets only the third row of controls.
            fclsMain.cntDataCard.strEws3 = fclsMain.CampEWS.Program(2).Comment
        Catch ex As Exception
            mxtBQ_C3.Text = CStr(0)
            mxtBI_C3.Text = CStr(0)
            mxtSQ_C3.Text = CStr(0)
            mxtSI_C3.Text = CStr(0)
            mxtBQ_F3.Text = CStr(0)
            mxtBI_F3.Text = CStr(0)
            mxtSQ_F3.Text = CStr(0)
            mxtSI_F3.Text = CStr(0)
            txtComment3.Text = ""
        End Try

        'EWS program 4
        Try
            mxtBQ_C4.Text = fclsMain.CampEWS.Program(3).ChaffBQ
            mxtBI_C4.Text = Format(fclsMain.CampEWS.Program(3).ChaffBI / 1000, "#0.000")
            mxtSQ_C4.Text = fclsMain.CampEWS.Program(3).ChaffSQ
            mxtSI_C4.Text = Format(fclsMain.CampEWS.Program(3).ChaffSI / 1000, "#0.000")
            mxtBQ_F4.Text = fclsMain.CampEWS.Program(3).FlareBQ
            mxtBI_F4.Text = Format(fclsMain.CampEWS.Program(3).FlareBI / 1000, "#0.000")
            mxtSQ_F4.Text = fclsMain.CampEWS.Program(3).FlareSQ
            mxtSI_F4.Text = Format(fclsMain.CampEWS.Program(3).FlareSI / 1000, "#0.000")
            txtComment4.Text = fclsMain.CampEWS.Program(3).Comment
            ' Index 3 feeds strEws4.
            fclsMain.cntDataCard.strEws4 = fclsMain.CampEWS.Program(3).Comment
        Catch ex As Exception
            mxtBQ_C4.Text = CStr(0)
            mxtBI_C4.Text = CStr(0)
            mxtSQ_C4.Text = CStr(0)
            mxtSI_C4.Text = CStr(0)
            mxtBQ_F4.Text = CStr(0)
            mxtBI_F4.Text = CStr(0)
            mxtSQ_F4.Text = CStr(0)
            mxtSI_F4.Text = CStr(0)
            txtComment4.Text = ""
        End Try

        'EWS program 5
        Try
            mxtBQ_C5.Text = fclsMain.CampEWS.Program(4).ChaffBQ
            mxtBI_C5.Text = Format(fclsMain.CampEWS.Program(4).ChaffBI / 1000, "#0.000")
            mxtSQ_C5.Text = fclsMain.CampEWS.Program(4).ChaffSQ
            mxtSI_C5.Text = Format(fclsMain.CampEWS.Program(4).ChaffSI / 1000, "#0.000")
            mxtBQ_F5.Text = fclsMain.CampEWS.Program(4).FlareBQ
            mxtBI_F5.Text = Format(fclsMain.CampEWS.Program(4).FlareBI / 1000, "#0.000")
            mxtSQ_F5.Text = fclsMain.CampEWS.Program(4).FlareSQ
            mxtSI_F5.Text = Format(fclsMain.CampEWS.Program(4).FlareSI / 1000, "#0.000")
            txtComment5.Text = fclsMain.CampEWS.Program(4).Comment
            ' Index 4 feeds strEws5.
            fclsMain.cntDataCard.strEws5 = fclsMain.CampEWS.Program(4).Comment
        Catch ex As Exception
            mxtBQ_C5.Text = CStr(0)
            mxtBI_C5.Text = CStr(0)
            mxtSQ_C5.Text = CStr(0)
            mxtSI_C5.Text = CStr(0)
            mxtBQ_F5.Text = CStr(0)
            mxtBI_F5.Text = CStr(0)
            mxtSQ_F5.Text = CStr(0)
            mxtSI_F5.Text = CStr(0)
            txtComment5.Text = ""
        End Try

        'EWS program 6
        Try
            mxtBQ_C6.Text = fclsMain.CampEWS.Program(5).ChaffBQ
            mxtBI_C6.Text = Format(fclsMain.CampEWS.Program(5).ChaffBI / 1000, "#0.000")
            mxtSQ_C6.Text = fclsMain.CampEWS.Program(5).ChaffSQ
            mxtSI_C6.Text = Format(fclsMain.CampEWS.Program(5).ChaffSI / 1000, "#0.000")
            mxtBQ_F6.Text = fclsMain.CampEWS.Program(5).FlareBQ
            mxtBI_F6.Text = Format(fclsMain.CampEWS.Program(5).FlareBI / 1000, "#0.000")
            mxtSQ_F6.Text = fclsMain.CampEWS.Program(5).FlareSQ
            mxtSI_F6.Text = Format(fclsMain.CampEWS.Program(5).FlareSI / 1000, "#0.000")
            txtComment6.Text = fclsMain.CampEWS.Program(5).Comment
            ' Index 5, the last of the six entries, feeds strEws6.
            fclsMain.cntDataCard.strEws6 = fclsMain.CampEWS.Program(5).Comment
        Catch ex As Exception
            mxtBQ_C6.Text = CStr(0)
            mxtBI_C6.Text = CStr(0)
            mxtSQ_C6.Text = CStr(0)
            mxtSI_C6.Text = CStr(0)
            mxtBQ_F6.Text = CStr(0)
            mxtBI_F6.Text = CStr(0)
            mxtSQ_F6.Text = CStr(0)
            mxtSI_F6.Text = CStr(0)
            txtComment6.Text = ""
        End Try


        ' ModeSelection is used as the combo index only when it is below the item count. Otherwise
        ' the first item is selected. There is no lower-bound check, so a negative value goes
        ' straight to SelectedIndex, where -1 clears the selection. This step is outside any Try,
        ' so an exception here leaves the method.
        If fclsMain.CampEWS.ModeSelection < (cboMode.Items.Count) Then
            cboMode.SelectedIndex = fclsMain.CampEWS.ModeSelection
        Else
            cboMode.SelectedIndex = 0
        End If
        ' NumberSelection follows the same rule against cboProgram. For example, with six items a
        ' stored 6 falls back to index 0, while 5 selects the last item.
        If fclsMain.CampEWS.NumberSelection < (cboProgram.Items.Count) Then
            cboProgram.SelectedIndex = fclsMain.CampEWS.NumberSelection
        Else
            cboProgram.SelectedIndex = 0
        End If
    End Sub

#End Region
End Class
