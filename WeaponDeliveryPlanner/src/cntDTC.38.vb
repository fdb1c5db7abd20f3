' Checks the forty radio preset labels (twenty UHF, twenty VHF) against two fixed expected
' frequency sets and shows in lblSide which set they match. CheckFreq first clears every highlight
' through ResetUhfVhfBackcolor and reduces strSide to "Blue" or "Red". It then compares the labels
' with that side's set, painting each mismatch orange and counting mismatches per band. If the
' blue set misses badly on both bands, it switches to the red set in the same call. strSide
' carries the state from call to call, and its value when CheckFreq ends is what SetSide turns
' into lblSide's text and colour.
Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Side state that CheckFreq both reads and rewrites. When CheckFreq finishes, it holds exactly
    ''' one of "Blue", "Blue Manual", "Red", "Red Manual" or "Manual". On the next call, any value
    ''' other than the four Blue/Red forms, including "Manual" and an unset field, starts over from
    ''' the blue set.
    ''' </summary>
    Public strSide As String

    ''' <summary>
    ''' Gets its result in one pass: normalise strSide, test the blue set, optionally fall through
    ''' to the red set, then show the outcome. The blue block must come before the red If, because
    ''' the blue block can set strSide to "Red" and the red block then runs in the same call.
    ''' </summary>
    Private Sub CheckFreq()
        ' Number of UHF labels that differ from the expected set. It is local and starts at zero
        ' on each call.
        Dim intECount As Integer
        ' Number of VHF labels that differ, counted separately from UHF so the switch rule below
        ' can require both bands to miss.
        Dim intFCount As Integer

        ' Clears orange from the previous run so that only mismatches found in this call stay
        ' highlighted.
        Call ResetUhfVhfBackcolor()

        ' Strips the "Manual" suffix so the labels are rechecked from scratch; an earlier manual
        ' result is never kept without a new check.
        Select Case strSide
            Case "Blue"
                'No Change needed

            Case "Blue Manual"
                ' A blue side that was flagged manual is checked against the blue set again, so it
                ' returns to plain "Blue" if the labels now match.
                strSide = "Blue"

            Case "Red"
                'No Change needed

            Case "Red Manual"
                ' Same for red: rechecked against the red set, not carried over as manual.
                strSide = "Red"

            Case Else
                ' Catches "Manual", an unset field and any unexpected text, so every call starts
                ' from a known side and the blue set is tried first.
                strSide = "Blue"

        End Select

        ' Blue block: the expected text is hard-coded per label, and each label is tested on its
        ' own.
        If strSide = "Blue" Then

            ' The test is an exact string compare, so the label text must use the same
            ' three-decimal form; "297.5" would count as a mismatch even if the number is equal.
            If lblUHF_Val_1.Text <> "297.500" Then
                intECount += 1
                lblUHF_Val_1.BackColor = Color.Orange
                ' Setting "Manual" here does not stop the later tests, because the If on strSide
                ' was already evaluated; it only marks that at least one label differed.
                strSide = "Manual"
            End If

            If lblUHF_Val_2.Text <> "381.300" Then
                intECount += 1
                lblUHF_Val_2.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_3.Text <> "275.800" Then
                intECount += 1
                lblUHF_Val_3.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_4.Text <> "294.700" Then
                intECount += 1
                lblUHF_Val_4.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_5.Text <> "279.600" Then
                intECount += 1
                lblUHF_Val_5.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_6.Text <> "349.000" Then
                intECount += 1
                lblUHF_Val_6.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_7.Text <> "377.100" Then
                intECount += 1
                lblUHF_Val_7.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_8.Text <> "292.200" Then
                intECount += 1
                lblUHF_Val_8.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_9.Text <> "264.600" Then
                intECount += 1
                lblUHF_Val_9.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_10.Text <> "286.400" Then
                intECount += 1
                lblUHF_Val_10.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_11.Text <> "354.400" Then
                intECount += 1
                lblUHF_Val_11.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_12.Text <> "269.100" Then
                intECount += 1
                lblUHF_Val_12.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_13.Text <> "307.300" Then
                intECount += 1
                lblUHF_Val_13.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_14.Text <> "377.200" Then
                intECount += 1
                lblUHF_Val_14.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_15.Text <> "354.000" Then
                intECount += 1
                lblUHF_Val_15.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_16.Text <> "318.100" Then
                intECount += 1
                lblUHF_Val_16.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_17.Text <> "359.300" Then
                intECount += 1
                lblUHF_Val_17.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_18.Text <> "324.500" Then
                intECount += 1
                lblUHF_Val_18.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_19.Text <> "339.100" Then
                intECount += 1
                lblUHF_Val_19.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblUHF_Val_20.Text <> "280.500" Then
                intECount += 1
                lblUHF_Val_20.BackColor = Color.Orange
                strSide = "Manual"
            End If

            ' The VHF tests feed intFCount, not intECount, so the two bands are judged separately
            ' at the switch rule.
            If lblVHF_Val_1.Text <> "138.050" Then
                intFCount += 1
                lblVHF_Val_1.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_2.Text <> "138.100" Then
                intFCount += 1
                lblVHF_Val_2.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_3.Text <> "138.200" Then
                intFCount += 1
                lblVHF_Val_3.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_4.Text <> "126.200" Then
                intFCount += 1
                lblVHF_Val_4.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_5.Text <> "134.250" Then
                intFCount += 1
                lblVHF_Val_5.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_6.Text <> "133.150" Then
                intFCount += 1
                lblVHF_Val_6.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_7.Text <> "132.350" Then
                intFCount += 1
                lblVHF_Val_7.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_8.Text <> "126.150" Then
                intFCount += 1
                lblVHF_Val_8.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_9.Text <> "132.875" Then
                intFCount += 1
                lblVHF_Val_9.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_10.Text <> "132.325" Then
                intFCount += 1
                lblVHF_Val_10.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_11.Text <> "132.575" Then
                intFCount += 1
                lblVHF_Val_11.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_12.Text <> "121.200" Then
                intFCount += 1
                lblVHF_Val_12.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_13.Text <> "119.500" Then
                intFCount += 1
                lblVHF_Val_13.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_14.Text <> "120.100" Then
                intFCount += 1
                lblVHF_Val_14.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_15.Text <> "134.100" Then
                intFCount += 1
                lblVHF_Val_15.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_16.Text <> "126.800" Then
                intFCount += 1
                lblVHF_Val_16.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_17.Text <> "120.000" Then
                intFCount += 1
                lblVHF_Val_17.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_18.Text <> "141.800" Then
                intFCount += 1
                lblVHF_Val_18.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_19.Text <> "123.700" Then
                intFCount += 1
                lblVHF_Val_19.BackColor = Color.Orange
                strSide = "Manual"
            End If

            If lblVHF_Val_20.Text <> "121.700" Then
                intFCount += 1
                lblVHF_Val_20.BackColor = Color.Orange
                strSide = "Manual"
            End If

            ' Any single mismatch on either band turns the result into "Blue Manual"; with zero
            ' mismatches strSide stays "Blue".
            If strSide = "Manual" Then strSide = "Blue Manual"

            ' Switches to the red set only when both bands have at least seven mismatches. For
            ' example, 8 UHF and 7 VHF mismatches switch to red, while 20 UHF and 3 VHF stay "Blue
            ' Manual". The counters and highlights are cleared so the red check below starts clean
            ' and does not mix in blue results.
            If intECount > 6 And intFCount > 6 Then
                strSide = "Red"
                intECount = 0
                intFCount = 0
                Call ResetUhfVhfBackcolor()
            End If

        End If

        ' Runs when the call began on red, or when the blue block just switched to red. Either way
        ' both counters are zero here.
        If strSide = "Red" Then

            ' Same pattern as the blue block, with the red set's expected text for each label.
            If lblUHF_Val_1.Text <> "297.575" Then
                lblUHF_Val_1.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_2.Text <> "381.325" Then
                lblUHF_Val_2.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_3.Text <> "275.825" Then
                lblUHF_Val_3.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_4.Text <> "294.775" Then
                lblUHF_Val_4.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_5.Text <> "279.625" Then
                lblUHF_Val_5.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_6.Text <> "349.025" Then
                lblUHF_Val_6.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_7.Text <> "377.125" Then
                lblUHF_Val_7.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_8.Text <> "292.225" Then
                lblUHF_Val_8.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_9.Text <> "264.625" Then
                lblUHF_Val_9.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_10.Text <> "286.425" Then
                lblUHF_Val_10.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_11.Text <> "354.425" Then
                lblUHF_Val_11.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_12.Text <> "269.125" Then
                lblUHF_Val_12.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            ' This label expects the same text in both sets, so on its own it cannot tell blue
            ' from red.
            If lblUHF_Val_13.Text <> "307.300" Then
                lblUHF_Val_13.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_14.Text <> "377.225" Then
                lblUHF_Val_14.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_15.Text <> "354.025" Then
                lblUHF_Val_15.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_16.Text <> "318.125" Then
                lblUHF_Val_16.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_17.Text <> "359.325" Then
                lblUHF_Val_17.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_18.Text <> "324.525" Then
                lblUHF_Val_18.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_19.Text <> "243.000" Then
                lblUHF_Val_19.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            If lblUHF_Val_20.Text <> "280.525" Then
                lblUHF_Val_20.BackColor = Color.Orange
                intECount += 1
                strSide = "Manual"
            End If

            ' VHF mismatches for the red set, counted in intFCount as in the blue block.
            If lblVHF_Val_1.Text <> "138.075" Then
                lblVHF_Val_1.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_2.Text <> "138.175" Then
                lblVHF_Val_2.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_3.Text <> "138.275" Then
                lblVHF_Val_3.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_4.Text <> "126.275" Then
                lblVHF_Val_4.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_5.Text <> "134.275" Then
                lblVHF_Val_5.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_6.Text <> "133.175" Then
                lblVHF_Val_6.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_7.Text <> "132.375" Then
                lblVHF_Val_7.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_8.Text <> "126.175" Then
                lblVHF_Val_8.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_9.Text <> "132.825" Then
                lblVHF_Val_9.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_10.Text <> "132.375" Then
                lblVHF_Val_10.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_11.Text <> "132.525" Then
                lblVHF_Val_11.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_12.Text <> "121.225" Then
                lblVHF_Val_12.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_13.Text <> "119.525" Then
                lblVHF_Val_13.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_14.Text <> "120.125" Then
                lblVHF_Val_14.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_15.Text <> "134.125" Then
                lblVHF_Val_15.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_16.Text <> "126.825" Then
                lblVHF_Val_16.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_17.Text <> "120.025" Then
                lblVHF_Val_17.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_18.Text <> "141.825" Then
                lblVHF_Val_18.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_19.Text <> "123.725" Then
                lblVHF_Val_19.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            If lblVHF_Val_20.Text <> "121.725" Then
                lblVHF_Val_20.BackColor = Color.Orange
                intFCount += 1
                strSide = "Manual"
            End If

            ' Any red mismatch gives "Red Manual"; a full match leaves plain "Red".
            If strSide = "Manual" Then strSide = "Red Manual"

            ' Both bands also miss the red set badly, so neither set fits. The highlights are
            ' removed, because no reference set applies, and the plain "Manual" result is shown.
            ' This is the only place that produces plain "Manual". Because it falls to Case Else
            ' next time, the following call tries blue first again.
            If intECount > 6 And intFCount > 6 Then
                Call ResetUhfVhfBackcolor()
                strSide = "Manual"
            End If
        End If

        ' Shows the final strSide; it is called once, after all side changes are done.
        Call SetSide()
    End Sub

    ''' <summary>
    ''' Sets all forty UHF and VHF value labels back to transparent. CheckFreq calls it at entry and
    ''' each time it drops a set's highlights (after switching from blue to red, or when neither set
    ''' fits).
    ''' </summary>
    Private Sub ResetUhfVhfBackcolor()
        lblUHF_Val_1.BackColor = Color.Transparent
        lblUHF_Val_2.BackColor = Color.Transparent
        lblUHF_Val_3.BackColor = Color.Transparent
        lblUHF_Val_4.BackColor = Color.Transparent
        lblUHF_Val_5.BackColor = Color.Transparent
        lblUHF_Val_6.BackColor = Color.Transparent
        lblUHF_Val_7.BackColor = Color.Transparent
        lblUHF_Val_8.BackColor = Color.Transparent
        lblUHF_Val_9.BackColor = Color.Transparent
        lblUHF_Val_10.BackColor = Color.Transparent
        lblUHF_Val_11.BackColor = Color.Transparent
        lblUHF_Val_12.BackColor = Color.Transparent
        lblUHF_Val_13.BackColor = Color.Transparent
        lblUHF_Val_14.BackColor = Color.Transparent
        lblUHF_Val_15.BackColor = Color.Transparent
        lblUHF_Val_16.BackColor = Color.Transparent
        lblUHF_Val_17.BackColor = Color.Transparent
        lblUHF_Val_18.BackColor = Color.Transparent
        lblUHF_Val_19.BackColor = Color.Transparent
        lblUHF_Val_20.BackColor = Color.Transparent

        lblVHF_Val_1.BackColor = Color.Transparent
        lblVHF_Val_2.BackColor = Color.Transparent
        lblVHF_Val_3.BackColor = Color.Transparent
        lblVHF_Val_4.BackColor = Color.Transparent
        lblVHF_Val_5.BackColor = Color.Transparent
        lblVHF_Val_6.BackColor = Color.Transparent
        lblVHF_Val_7.BackColor = Color.Transparent
        lblVHF_Val_8.BackColor = Color.Transparent
        lblVHF_Val_9.BackColor = Color.Transparent
        lblVHF_Val_10.BackColor = Color.Transparent
        lblVHF_Val_11.BackColor = Color.Transparent
        lblVHF_Val_12.BackColor = Color.Transparent
        lblVHF_Val_13.BackColor = Color.Transparent
        lblVHF_Val_14.BackColor = Color.Transparent
        lblVHF_Val_15.BackColor = Color.Transparent
        lblVHF_Val_16.BackColor = Color.Transparent
        lblVHF_Val_17.BackColor = Color.Transparent
        lblVHF_Val_18.BackColor = Color.Transparent
        lblVHF_Val_19.BackColor = Color.Transparent
        lblVHF_Val_20.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Maps the five side states to lblSide's text and colour. Any other value leaves lblSide
    ''' unchanged, but every path through CheckFreq ends on one of these five.
    ''' </summary>
    Private Sub SetSide()
        If strSide = "Blue" Then
            ' Full blue match.
            lblSide.Text = "Blue side"
            lblSide.BackColor = Color.LightBlue
        ElseIf strSide = "Blue Manual" Then
            ' Orange marks a side with at least one label that differs from its set. The same
            ' colour is used on the mismatched value labels.
            lblSide.Text = "Blue Manual"
            lblSide.BackColor = Color.Orange
        ElseIf strSide = "Red" Then
            ' Full red match, reached either directly or after the blue set failed on both bands.
            lblSide.Text = "Red side"
            lblSide.BackColor = Color.Red
        ElseIf strSide = "Red Manual" Then
            ' The red set was chosen but some labels differ from it.
            lblSide.Text = "Red Manual"
            lblSide.BackColor = Color.Orange
        ElseIf strSide = "Manual" Then
            ' Neither set fits on both bands; lblSide uses the same orange as the partial cases,
            ' and only the text tells them apart.
            lblSide.Text = "Manual"
            lblSide.BackColor = Color.Orange
        End If
    End Sub

End Class
