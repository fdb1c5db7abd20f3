Imports System.IO

Partial Public Class clsLoadDTC

    ''' <summary>
    ''' Fills CampMFD from the "MFD" section. For each of the four slots (i) and six modes (j), it
    ''' reads the right, center and left display pages and the "csel" value. All 96 fields are
    ''' assigned on every call, so nothing from an earlier load survives in slots 0 to 3.
    ''' </summary>
    Public Sub GetCallsignMFD(ByVal fName As String)
        ' str is rebuilt from i, j and k before every read, so a key never carries over from one
        ' field to the next. It is also the only place where the key format lives in each branch.
        Dim str As String
        ' Dvar holds the raw text of one key. It is overwritten by every read, and each branch
        ' decides the field's value from this one string alone.
        Dim Dvar As String
        ' A missing file returns before any resize, so CampMFD keeps whatever it held before the
        ' call.
        If File.Exists(fName) = False Then Exit Sub
        ' Resizing to 4 gives indexes 0 to 3, matching the slot loop below. Existing elements are
        ' kept and any beyond index 3 are dropped. A field that is still Nothing gets a new
        ' four-element array.
        Array.Resize(fclsMain.CampMFD.A_A, 4)
        ' Each of the six mode arrays is resized on its own line. Every loop pass below indexes
        ' all six arrays up to 3. If any of these lines is dropped, that array keeps its old
        ' length, and it fails with IndexOutOfRangeException when i passes its last index, or
        ' throws if it was never created.
        Array.Resize(fclsMain.CampMFD.A_G, 4)
        Array.Resize(fclsMain.CampMFD.NAV, 4)
        Array.Resize(fclsMain.CampMFD.MSL, 4)
        Array.Resize(fclsMain.CampMFD.DGF, 4)
        Array.Resize(fclsMain.CampMFD.S_J, 4)
        ' i is the slot and becomes the first number in every key.
        For i As Integer = 0 To 3
            ' j picks the mode, in the order 0 A_G, 1 A_A, 2 NAV, 3 MSL, 4 DGF, 5 S_J. Mode 0 is
            ' A_G, not A_A as in the resize list above, so a file written with this order must be
            ' read with the same order.
            For j As Integer = 0 To 5
                ' k picks the field: 0 Right, 1 Center, 2 Left, 3 Csel.
                For k As Integer = 0 To 3
                    ' The Select on j picks which of the six arrays gets the value, and the inner
                    ' Select on k picks the field. Inside the loop bounds, each (j, k) pair
                    ' reaches exactly one branch. That makes 24 reads per slot and 96 INIRead
                    ' calls for each call of this method.
                    Select Case j
                        Case 0
                            ' In the A_G block the key's middle number is 0. For example, slot 3,
                            ' field 2 reads "Display3-0-2".
                            Select Case k
                                ' Right is field 0. For example, slot 0 reads "Display0-0-0" and
                                ' slot 3 reads "Display3-0-0".
                                Case 0
                                    ' Key example: slot 2, mode 3, field 1 gives "Display2-3-1",
                                    ' which loads MSL(2).Center.
                                    str = "Display" & i & "-" & j & "-" & k
                                    ' Every read in this method uses the "MFD" section and only
                                    ' the key changes. A value stored under any other section name
                                    ' is never seen here, and the field falls back to 0.
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    ' IsNumeric has to come first. The next line compares the
                                    ' string with numbers, and text such as "abc" would throw an
                                    ' InvalidCastException there instead of falling back to zero.
                                    If IsNumeric(Dvar) Then
                                        ' Only values above 0 and below 255 are kept, so 0, 255
                                        ' and negative numbers all become 0. And does not
                                        ' short-circuit, so both comparisons always run.
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' CByte rounds fractions to the nearest whole number,
                                            ' with halves going to the even one. "3.7" gives 4 and
                                            ' "2.5" gives 2. "0.4" passes the range test but is
                                            ' stored as 0. "254.6" passes and is stored as 255,
                                            ' even though a literal 255 is rejected.
                                            fclsMain.CampMFD.A_G(i).Right = CByte(Dvar)
                                        Else
                                            ' Numeric text outside the range lands here. For
                                            ' example, "300" fails the < 255 test, "-4" and "0"
                                            ' fail the > 0 test, and each one stores 0.
                                            fclsMain.CampMFD.A_G(i).Right = 0
                                        End If
                                    Else
                                        ' Non-numeric text and an empty value both end up here as
                                        ' 0.
                                        fclsMain.CampMFD.A_G(i).Right = 0
                                    End If
                                ' Center uses k = 1. For example, slot 1 builds "Display1-0-1" and
                                ' fills A_G(1).Center.
                                Case 1
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        ' Worked example: "128" passes both tests and CByte stores
                                        ' 128. "255" fails the < 255 test and drops to the Else
                                        ' branch.
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' A stored 0 can mean a missing key, a non-numeric
                                            ' value, or an out-of-range number. Callers cannot
                                            ' tell these apart from the field alone.
                                            fclsMain.CampMFD.A_G(i).Center = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_G(i).Center = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_G(i).Center = 0
                                    End If
                                ' Left uses k = 2. For example, slot 2 builds "Display2-0-2" and
                                ' fills A_G(2).Left.
                                Case 2
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' Same rule as Right and Center: "1" through "254" are
                                            ' kept and everything else becomes 0.
                                            fclsMain.CampMFD.A_G(i).Left = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_G(i).Left = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_G(i).Left = 0
                                    End If
                                ' Csel is the fourth field and the only one whose key does not
                                ' contain k.
                                Case 3
                                    ' The fourth field uses the literal suffix "csel" rather than
                                    ' the number 3. For example, slot 1, mode 0 gives
                                    ' "Display1-0-csel".
                                    str = "Display" & i & "-" & j & "-csel"
                                    ' The key has no k in it. Renumbering the k cases therefore
                                    ' changes the three numeric keys but leaves every csel key as
                                    ' it is.
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' Csel goes through the same 0 to 255 exclusive range
                                            ' test as the display pages. A csel of 0 written to
                                            ' the file is read back as 0 through the Else branch.
                                            fclsMain.CampMFD.A_G(i).Csel = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_G(i).Csel = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_G(i).Csel = 0
                                    End If
                            End Select
                        ' The remaining modes repeat the A_G rule exactly: 1 A_A, 2 NAV, 3 MSL, 4
                        ' DGF, 5 S_J. A change to the key format or range test has to be made in
                        ' all six blocks.
                        Case 1
                            ' The A_A block uses j = 1, so its keys carry a middle number of 1.
                            ' For example, slot 0, Right reads "Display0-1-0".
                            Select Case k
                                Case 0
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' Worked example: "Display2-1-0" holding "17" stores
                                            ' 17 in A_A(2).Right.
                                            fclsMain.CampMFD.A_A(i).Right = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_A(i).Right = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_A(i).Right = 0
                                    End If
                                Case 1
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.A_A(i).Center = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_A(i).Center = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_A(i).Center = 0
                                    End If
                                Case 2
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.A_A(i).Left = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_A(i).Left = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_A(i).Left = 0
                                    End If
                                Case 3
                                    ' For example, slot 2 builds "Display2-1-csel" and fills
                                    ' A_A(2).Csel.
                                    str = "Display" & i & "-" & j & "-csel"
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.A_A(i).Csel = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.A_A(i).Csel = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.A_A(i).Csel = 0
                                    End If
                            End Select
                        ' The NAV block uses j = 2. For example, slot 1, Left reads "Display1-2-2"
                        ' into NAV(1).Left.
                        Case 2
                            Select Case k
                                Case 0
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' A value of "7.5" passes the range test and CByte
                                            ' rounds it to the even neighbour, 8. The same applies
                                            ' in every block.
                                            fclsMain.CampMFD.NAV(i).Right = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.NAV(i).Right = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.NAV(i).Right = 0
                                    End If
                                Case 1
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.NAV(i).Center = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.NAV(i).Center = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.NAV(i).Center = 0
                                    End If
                                Case 2
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.NAV(i).Left = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.NAV(i).Left = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.NAV(i).Left = 0
                                    End If
                                Case 3
                                    ' For example, slot 3 builds "Display3-2-csel" for
                                    ' NAV(3).Csel.
                                    str = "Display" & i & "-" & j & "-csel"
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.NAV(i).Csel = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.NAV(i).Csel = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.NAV(i).Csel = 0
                                    End If
                            End Select
                        ' The MSL block uses j = 3, so its keys have 3 in the middle, as in
                        ' "Display0-3-1" for MSL(0).Center.
                        Case 3
                            Select Case k
                                Case 0
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.MSL(i).Right = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.MSL(i).Right = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.MSL(i).Right = 0
                                    End If
                                Case 1
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.MSL(i).Center = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.MSL(i).Center = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.MSL(i).Center = 0
                                    End If
                                Case 2
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.MSL(i).Left = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.MSL(i).Left = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.MSL(i).Left = 0
                                    End If
                                Case 3
                                    ' For example, slot 1 builds "Display1-3-csel" for
                                    ' MSL(1).Csel.
                                    str = "Display" & i & "-" & j & "-csel"
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.MSL(i).Csel = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.MSL(i).Csel = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.MSL(i).Csel = 0
                                    End If
                            End Select
                        ' The DGF block uses j = 4. For example, slot 2, Right reads
                        ' "Display2-4-0" into DGF(2).Right.
                        Case 4
                            Select Case k
                                Case 0
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.DGF(i).Right = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.DGF(i).Right = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.DGF(i).Right = 0
                                    End If
                                Case 1
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.DGF(i).Center = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.DGF(i).Center = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.DGF(i).Center = 0
                                    End If
                                Case 2
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.DGF(i).Left = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.DGF(i).Left = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.DGF(i).Left = 0
                                    End If
                                Case 3
                                    ' For example, slot 0 builds "Display0-4-csel" for
                                    ' DGF(0).Csel.
                                    str = "Display" & i & "-" & j & "-csel"
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.DGF(i).Csel = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.DGF(i).Csel = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.DGF(i).Csel = 0
                                    End If
                            End Select
                        ' The S_J block uses j = 5, the last mode in the loop. For each slot its
                        ' four keys are the last ones read before i moves on, and the final read
                        ' of the whole method is "Display3-5-csel".
                        Case 5
                            Select Case k
                                Case 0
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            ' Worked example: "Display3-5-0" holding "254" stores
                                            ' 254 in S_J(3).Right, the highest value any field can
                                            ' receive from a literal integer.
                                            fclsMain.CampMFD.S_J(i).Right = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.S_J(i).Right = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.S_J(i).Right = 0
                                    End If
                                Case 1
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.S_J(i).Center = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.S_J(i).Center = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.S_J(i).Center = 0
                                    End If
                                Case 2
                                    str = "Display" & i & "-" & j & "-" & k
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.S_J(i).Left = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.S_J(i).Left = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.S_J(i).Left = 0
                                    End If
                                Case 3
                                    ' Same csel rule as the other modes: non-numeric, zero or
                                    ' out-of-range text gives 0.
                                    str = "Display" & i & "-" & j & "-csel"
                                    Dvar = objIni.INIRead(fName, "MFD", str)
                                    If IsNumeric(Dvar) Then
                                        If Dvar > 0 And Dvar < 255 Then
                                            fclsMain.CampMFD.S_J(i).Csel = CByte(Dvar)
                                        Else
                                            fclsMain.CampMFD.S_J(i).Csel = 0
                                        End If
                                    Else
                                        fclsMain.CampMFD.S_J(i).Csel = 0
                                    End If
                            End Select
                    End Select
                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' Sets CampBullsEye.BullseyeInfoOnMFD from the "BullseyeInfoOnMFD" key in the "Bullseye"
    ''' section.
    ''' </summary>
    Public Sub GetCallsignBullseye(ByVal fName As String)
        ' Dvar holds the single raw value this method reads. Both tests below work on the same
        ' string.
        Dim Dvar As String
        ' A missing file leaves the previous setting unchanged, whereas an unrecognized value in
        ' an existing file turns the flag off.
        If File.Exists(fName) = False Then Exit Sub
        ' Only one key is read. Nothing in this method depends on GetCallsignMFD, so the two can
        ' run in either order.
        Dvar = objIni.INIRead(fName, "Bullseye", "BullseyeInfoOnMFD")

        ' Only "1", or "true" in any letter case, turns the flag on. Any other value, such as
        ' "yes", "on", "2" or an empty value, sets it to False.
        If Dvar = "1" Or LCase(Dvar) = "true" Then
            ' Worked example: "TRUE", "True" and "1" all reach this line. "01", "1.0" and "true "
            ' with a trailing space do not, because the comparisons are exact apart from letter
            ' case.
            fclsMain.CampBullsEye.BullseyeInfoOnMFD = True
        Else
            ' Or does not short-circuit, so LCase runs even when Dvar is already "1". Any text
            ' other than those accepted above, including a numeric "0", ends here.
            fclsMain.CampBullsEye.BullseyeInfoOnMFD = False
        End If

    End Sub

End Class
