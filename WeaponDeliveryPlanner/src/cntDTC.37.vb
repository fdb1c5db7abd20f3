' Fills the campaign radio preset table from airbase, AWACS and package data, labels each preset
' slot, and moves those presets to and from a DTC file. SetMissionRadio looks up the ops, divert
' and recovery airbases through GetAptFreqs and writes fixed UHF/VHF slot numbers, and
' SetMissionComments writes labels for the same slot numbers. Both change the shared
' fclsMain.CampRadio only while blnCallsignDtcLoaded is True. LoadRadio first makes sure the file
' has a [Radio] line, then reads radio and comm data through clsLoadDTC before FillRadiodata;
' SaveRadio writes both parts through clsSaveDTC.
Imports System.Drawing.Drawing2D
Imports System.IO


Partial Public Class cntDTC
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Gate for every write into fclsMain.CampRadio in SetMissionRadio and SetMissionComments; when
    ''' False, SetMissionRadio still does its lookups but both methods leave the presets unchanged.
    ''' </summary>
    Public blnCallsignDtcLoaded As Boolean

    Private Sub SetMissionRadio(Flights As Integer)

        ' The tblApt entries are read by position: entry 0 fills UHF 1-4, UHF 20 and VHF 3, entry
        ' 1 fills UHF 7-9 and VHF 7, and entry 2 fills UHF 10-12 and VHF 10. A negative CampId
        ' skips that airbase.
        Dim CampOps As Integer = fclsMain.cntDataCard.tblApt(0).CampId
        Dim CampDivert As Integer = fclsMain.cntDataCard.tblApt(1).CampId
        Dim CampRecovery As Integer = fclsMain.cntDataCard.tblApt(2).CampId

        'apt ops
        If CampOps >= 0 Then
            Dim Freqs As fclsMain.StationsIls = GetAptFreqs(CampOps)
            ' GetAptFreqs returns UHF = -1 when no station has this CampId, so this test skips
            ' airbases without a station entry.
            If Freqs.UHF >= 0 Then
                If blnCallsignDtcLoaded Then
                    fclsMain.CampRadio.UHF(1) = Freqs.OpsUHF
                    fclsMain.CampRadio.UHF(2) = Freqs.GroundUHF
                    fclsMain.CampRadio.UHF(3) = Freqs.UHF
                    fclsMain.CampRadio.UHF(4) = Freqs.ApproachUHF
                    fclsMain.CampRadio.UHF(20) = Freqs.LsoUHF
                    fclsMain.CampRadio.VHF(3) = Freqs.VHF
                End If
            End If
        End If

        'apt approach
        If CampDivert >= 0 Then
            Dim Freqs As fclsMain.StationsIls = GetAptFreqs(CampDivert)
            If Freqs.UHF >= 0 Then
                If blnCallsignDtcLoaded Then
                    fclsMain.CampRadio.UHF(7) = Freqs.ApproachUHF
                    fclsMain.CampRadio.UHF(8) = Freqs.UHF
                    fclsMain.CampRadio.UHF(9) = Freqs.GroundUHF
                    fclsMain.CampRadio.VHF(7) = Freqs.VHF
                End If
            End If
        End If

        'apt recovery
        If CampRecovery >= 0 Then
            Dim Freqs As fclsMain.StationsIls = GetAptFreqs(CampRecovery)
            If Freqs.UHF >= 0 Then
                If blnCallsignDtcLoaded Then
                    fclsMain.CampRadio.UHF(10) = Freqs.ApproachUHF
                    fclsMain.CampRadio.UHF(11) = Freqs.UHF
                    fclsMain.CampRadio.UHF(12) = Freqs.GroundUHF
                    fclsMain.CampRadio.VHF(10) = Freqs.VHF
                End If
            End If
        End If

        'awacs
        If fclsMain.tblAwacsTrack.Length >= 1 Then
            ' Only the first AWACS track is used, and a GetFltComm result of -1 leaves UHF slot 5
            ' as it was.
            Dim iComm As Integer = fclsMain.GetFltComm(fclsMain.tblAwacsTrack(0).Name)
            If iComm <> -1 Then
                Dim afreq As Single
                If IsNumeric(fclsMain.FltRadio(iComm).Uhf) Then
                    afreq = CType(fclsMain.FltRadio(iComm).Uhf, Single)
                Else : afreq = 2.0
                End If
                ' Values under 1000 are taken as MHz and scaled to kHz, so "251.5" becomes 251500;
                ' a non-numeric entry falls back to 2.0 and is stored as 2000.
                If afreq < 1000.0 Then afreq *= 1000.0
                If blnCallsignDtcLoaded Then
                    fclsMain.CampRadio.UHF(5) = CType(afreq, Integer)
                End If
            End If
        End If

        Dim freqUhf As Single
        ' Package 0's UHF goes to slot 6 and its VHF to slot 15, with the same scaling; a
        ' non-numeric VHF falls back to 1.0 and is stored as 1000.
        If IsNumeric(fclsMain.cntDataCard.Packages(0).UHF) Then
            freqUhf = CType(fclsMain.cntDataCard.Packages(0).UHF, Single)
        Else : freqUhf = 2.0
        End If
        If freqUhf < 1000 Then freqUhf *= 1000.0
        If blnCallsignDtcLoaded Then
            fclsMain.CampRadio.UHF(6) = CType(freqUhf, Integer)
        End If

        Dim freqVhf As Single
        If IsNumeric(fclsMain.cntDataCard.Packages(0).VHF) Then
            freqVhf = CType(fclsMain.cntDataCard.Packages(0).VHF, Single)
        Else : freqVhf = 1.0
        End If
        If freqVhf < 1000 Then freqVhf *= 1000.0
        If blnCallsignDtcLoaded Then
            fclsMain.CampRadio.VHF(15) = CType(freqVhf, Integer)
        End If
        ' Packages 1 to 3 fill VHF 16 to 18 once Flights reaches 2, 3 and 4 respectively.
        If Flights >= 2 Then
            Dim freq As Single
            If IsNumeric(fclsMain.cntDataCard.Packages(1).VHF) Then
                freq = CType(fclsMain.cntDataCard.Packages(1).VHF, Single)
            Else : freq = 1.0
            End If
            If freq < 1000 Then freq *= 1000.0
            If blnCallsignDtcLoaded Then
                fclsMain.CampRadio.VHF(16) = CType(freq, Integer)
            End If
        End If
        If Flights >= 3 Then
            Dim freq As Single
            If IsNumeric(fclsMain.cntDataCard.Packages(2).VHF) Then
                freq = CType(fclsMain.cntDataCard.Packages(2).VHF, Single)
            Else : freq = 1.0
            End If
            If freq < 1000 Then freq *= 1000.0
            If blnCallsignDtcLoaded Then
                fclsMain.CampRadio.VHF(17) = CType(freq, Integer)
            End If
        End If
        If Flights >= 4 Then
            Dim freq As Single
            If IsNumeric(fclsMain.cntDataCard.Packages(3).VHF) Then
                freq = CType(fclsMain.cntDataCard.Packages(3).VHF, Single)
            Else : freq = 1.0
            End If
            If freq < 1000 Then freq *= 1000.0
            If blnCallsignDtcLoaded Then
                fclsMain.CampRadio.VHF(18) = CType(freq, Integer)
            End If
        End If
        ' Package 4 is written only when Flights is exactly 5, so a larger count leaves VHF 19
        ' unchanged.
        If Flights = 5 Then
            Dim freq As Single
            If IsNumeric(fclsMain.cntDataCard.Packages(4).VHF) Then
                freq = CType(fclsMain.cntDataCard.Packages(4).VHF, Single)
            Else : freq = 1.0
            End If
            If freq < 1000 Then freq *= 1000
            If blnCallsignDtcLoaded Then
                fclsMain.CampRadio.VHF(19) = CType(freq, Integer)
            End If
        End If

    End Sub

    Private Sub SetMissionComments(Flights As Integer)
        ' Same gate as SetMissionRadio, so labels and frequencies are only written together.
        If Not blnCallsignDtcLoaded Then Exit Sub
        fclsMain.CampRadio.UHFcomment(1) = "Base ops"
        fclsMain.CampRadio.UHFcomment(2) = "DEP Ground"
        fclsMain.CampRadio.UHFcomment(3) = "DEP Tower"
        fclsMain.CampRadio.UHFcomment(4) = "DEP Departure"
        fclsMain.CampRadio.UHFcomment(5) = "AWACS Check-in"
        fclsMain.CampRadio.UHFcomment(6) = "Tactical"
        fclsMain.CampRadio.UHFcomment(7) = "ARR Approach"
        fclsMain.CampRadio.UHFcomment(8) = "ARR Tower"
        fclsMain.CampRadio.UHFcomment(9) = "ARR Ground"
        fclsMain.CampRadio.UHFcomment(10) = "ALT Approach"
        fclsMain.CampRadio.UHFcomment(11) = "ALT Tower"
        fclsMain.CampRadio.UHFcomment(12) = "ALT Ground"
        fclsMain.CampRadio.UHFcomment(13) = "Guard"
        fclsMain.CampRadio.UHFcomment(14) = "(open)"
        fclsMain.CampRadio.UHFcomment(15) = "(open)"
        fclsMain.CampRadio.UHFcomment(16) = "(open)"
        fclsMain.CampRadio.UHFcomment(17) = "(open)"
        fclsMain.CampRadio.UHFcomment(18) = "(open)"
        fclsMain.CampRadio.UHFcomment(19) = "(open)"
        fclsMain.CampRadio.UHFcomment(20) = "LSO/paddles"
        fclsMain.CampRadio.VHFcomment(1) = "(open)"
        fclsMain.CampRadio.VHFcomment(2) = "(open)"
        fclsMain.CampRadio.VHFcomment(3) = "DEP Tower"
        fclsMain.CampRadio.VHFcomment(4) = "(open)"
        fclsMain.CampRadio.VHFcomment(5) = "(open)"
        fclsMain.CampRadio.VHFcomment(6) = "(open)"
        fclsMain.CampRadio.VHFcomment(7) = "ARR Tower"
        fclsMain.CampRadio.VHFcomment(8) = "(open)"
        fclsMain.CampRadio.VHFcomment(9) = "(open)"
        fclsMain.CampRadio.VHFcomment(10) = "ALT Tower"
        fclsMain.CampRadio.VHFcomment(11) = "(open)"
        fclsMain.CampRadio.VHFcomment(12) = "(open)"
        fclsMain.CampRadio.VHFcomment(13) = "Emergency"
        fclsMain.CampRadio.VHFcomment(14) = "UNICOM"
        fclsMain.CampRadio.VHFcomment(15) = "Flight-1"
        fclsMain.CampRadio.VHFcomment(16) = "(open)"
        fclsMain.CampRadio.VHFcomment(17) = "(open)"
        fclsMain.CampRadio.VHFcomment(18) = "(open)"
        fclsMain.CampRadio.VHFcomment(19) = "(open)"
        ' Slots 16-19 were just reset to "(open)", and only an exact Flights value of 2 to 5
        ' relabels them; 1, 0 or anything above 5 leaves them open.
        If Flights = 2 Then fclsMain.CampRadio.VHFcomment(16) = "Flight-2"
        If Flights = 3 Then
            fclsMain.CampRadio.VHFcomment(16) = "Flight-2"
            fclsMain.CampRadio.VHFcomment(17) = "Flight-3"
        End If
        If Flights = 4 Then
            fclsMain.CampRadio.VHFcomment(16) = "Flight-2"
            fclsMain.CampRadio.VHFcomment(17) = "Flight-3"
            fclsMain.CampRadio.VHFcomment(18) = "Flight-4"
        End If
        If Flights = 5 Then
            fclsMain.CampRadio.VHFcomment(16) = "Flight-2"
            fclsMain.CampRadio.VHFcomment(17) = "Flight-3"
            fclsMain.CampRadio.VHFcomment(18) = "Flight-4"
            fclsMain.CampRadio.VHFcomment(19) = "Flight-5"
        End If
        fclsMain.CampRadio.VHFcomment(20) = "(open)"
    End Sub

    Private Function GetAptFreqs(CampId As Integer) As fclsMain.StationsIls
        GetAptFreqs = Nothing
        Dim iStat As Integer = -1
        GetAptFreqs.OpsUHF = 0
        GetAptFreqs.GroundUHF = 0
        ' UHF starts at -1 as the not-found marker that SetMissionRadio checks; the other fields
        ' start at 0.
        GetAptFreqs.UHF = -1
        GetAptFreqs.ApproachUHF = 0
        GetAptFreqs.LsoUHF = 0
        GetAptFreqs.VHF = 0
        GetAptFreqs.ATIS_freq_VHF = 0
        ' Linear search where the first station with a matching CampId wins and later duplicates
        ' are ignored; an empty arrStatIls leaves the marker in place.
        For i As Integer = 0 To fclsMain.arrStatIls.Length - 1
            If fclsMain.arrStatIls(i).CampId = CampId Then iStat = i : Exit For
        Next
        If iStat <> -1 Then
            GetAptFreqs.OpsUHF = fclsMain.arrStatIls(iStat).OpsUHF
            GetAptFreqs.GroundUHF = fclsMain.arrStatIls(iStat).GroundUHF
            GetAptFreqs.UHF = fclsMain.arrStatIls(iStat).UHF
            GetAptFreqs.ApproachUHF = fclsMain.arrStatIls(iStat).ApproachUHF
            GetAptFreqs.LsoUHF = fclsMain.arrStatIls(iStat).LsoUHF
            GetAptFreqs.VHF = fclsMain.arrStatIls(iStat).VHF
            GetAptFreqs.ATIS_freq_VHF = fclsMain.arrStatIls(iStat).ATIS_freq_VHF
        End If
    End Function

    Private Sub SaveRadio(ByVal fName As String)
        Dim svRadio As clsSaveDTC
        svRadio = New clsSaveDTC
        ' The radio part and the comm part are both written to the same file name, radio first.
        svRadio.SaveCallsign_Radio(fName)
        svRadio.SaveCallsign_Comm(fName)
    End Sub

    Private Sub LoadRadio(ByVal fName As String)
        'Check wether there is a [Radio] header in the file
        CheckRadioHeader(fName)
        ' Runs after CheckRadioHeader, so the reader sees a file with a [Radio] line unless the
        ' rewrite threw; the Boolean result is not used here.
        Dim objLoad As clsLoadDTC
        objLoad = New clsLoadDTC
        objLoad.GetCallsignRadio(fName)
        objLoad.GetCallsignComm(fName) 'has to be called before FillRadioData
        FillRadiodata()
    End Sub

    Private Function CheckRadioHeader(ByVal fName As String) As Boolean
        Dim objFS As New FileStream(fName, FileMode.Open, FileAccess.Read)
        Dim objSR As New StreamReader(objFS)
        Dim blnRadio As Boolean = False
        ' The buffer starts with one slot and grows by one before each line is read, so after n
        ' lines it holds n+1 entries with the last one Nothing; a two-line file ends as {line1,
        ' line2, Nothing}.
        Dim strBuffer(0) As String
        Dim i As Integer = 0
        ' A read error is swallowed: the lines read so far stay in the buffer and the stream is
        ' still closed, so only those lines are written back if none of them was the header.
        Try
            Do Until objSR.EndOfStream
                ReDim Preserve strBuffer(strBuffer.Length)
                strBuffer(i) = objSR.ReadLine()
                ' Exact, case-sensitive whole-line match on any line of the file; "[radio]" or
                ' "[Radio] " with a trailing space does not count.
                If strBuffer(i) = "[Radio]" Then
                    blnRadio = True
                End If
                i += 1
            Loop
        Catch ex As Exception
        End Try
        objFS.Flush()
        objFS.Close()
        If Not blnRadio Then
            Dim strSave As String = "[Radio]"
            ' Concatenating the trailing Nothing adds an empty string, so a two-line file becomes
            ' "[Radio]", CrLf, line1, CrLf, line2, CrLf, ending in a line break.
            For j As Integer = 0 To strBuffer.Length - 1
                strSave &= vbCrLf & strBuffer(j)
            Next
            'Write file with [Radio] header at the beginning
            Try
                ' CreateText truncates the file and writes UTF-8. A failed write reaches the
                ' caller, and loading does not go on.
                Dim objFile As StreamWriter = File.CreateText(fName)
                objFile.Write(strSave)
                objFile.Flush()
                objFile.Dispose()
            Catch ex As Exception
                Throw
            End Try
        End If
        ' True only when the header was already there; after a successful insert it still returns
        ' False.
        Return blnRadio
    End Function

End Class
