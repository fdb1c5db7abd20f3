' Manages part of the data card control: the codeword and package-timing forms, the planning
' pictures and the communications card images. The text-box forms round-trip through INI files via
' clsIni, with a save routine and a load routine for each form that share one section name and one
' fixed list of keys. Each planning picture is read from disk, scaled to its own display box and
' kept in a bitmap field that also backs its picture box. SetSwing flips the shared blnSwing flag,
' relabels the coordinate columns and refills the flight plan. The comm-card savers render an
' image with CreateJpgComm and write it whole or as its left or right half.
Imports System.IO

Partial Class cntDataCard
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Clicking the target plan picture lets the user pick a new image for it; cancelling the
    ''' dialog leaves the current picture in place.
    ''' </summary>
    Private Sub picTargetPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTargetPlan.Click

        Dim fOpen As New System.Windows.Forms.OpenFileDialog
        ' The dialog opens in the data card's PlanPic folder with TargetPlan.jpg preselected; no
        ' filter is set, so any file can be chosen and LoadTargetPlan only checks that it exists.
        Dim initDir As String = fclsMain.DataCardPath & "PlanPic\"
        Dim fName As String = initDir & "TargetPlan.jpg"

        fOpen.InitialDirectory = initDir
        fOpen.FileName = fName

        If fOpen.ShowDialog = Windows.Forms.DialogResult.OK Then

            LoadTargetPlan(fOpen.FileName)

        End If

    End Sub

    Private Sub btnSaveCodewords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCodewords.Click

        SaveCodeWords()

    End Sub

    ''' <summary>
    ''' Writes every codeword text box to the chosen file under the "Codewords" section, one key per
    ''' box. Keys and boxes must stay paired exactly as in LoadCodeWords, or values will come back
    ''' in the wrong boxes or not at all.
    ''' </summary>
    Private Sub SaveCodeWords()

        Dim fSave As New SaveFileDialog
        Dim Ini As New clsIni
        Dim fName As String = fclsMain.DataCardPath & "\Codewords.ini"

        fSave.Title = "Save Codewords"
        fSave.FileName = "Codewords.ini"
        fSave.InitialDirectory = fclsMain.DataCardPath
        fSave.DefaultExt = "ini"
        fSave.Filter = "(*.ini)|*.ini"

        ' Nothing is written unless the user confirms the dialog; the path built above only serves
        ' as the default, and the chosen path replaces it.
        If fSave.ShowDialog() = Windows.Forms.DialogResult.OK Then

            fName = fSave.FileName
            Ini.INIWrite(fName, "Codewords", "AsFragged", txtAsFragged.Text)
            Ini.INIWrite(fName, "Codewords", "OnStation", txtOnStation.Text)
            Ini.INIWrite(fName, "Codewords", "OffStation", txtOffStation.Text)
            Ini.INIWrite(fName, "Codewords", "Pushing", txtPushing.Text)
            Ini.INIWrite(fName, "Codewords", "ReqRolex", txtReqRolex.Text)
            Ini.INIWrite(fName, "Codewords", "Rolex", txtRolex.Text)
            Ini.INIWrite(fName, "Codewords", "MissionAbort", txtMissionAbort.Text)
            Ini.INIWrite(fName, "Codewords", "PackageAbort", txtPackageAbort.Text)
            ' The key spellings "MissionSucces" and "MissionUnSucces" are matched by the same
            ' spellings in LoadCodeWords; changing one side alone breaks files already on disk.
            Ini.INIWrite(fName, "Codewords", "MissionSucces", txtMissionSucc.Text)
            Ini.INIWrite(fName, "Codewords", "MissionUnSucces", txtMissionUnSucc.Text)
            Ini.INIWrite(fName, "Codewords", "BombJett", txtBombJett.Text)
            Ini.INIWrite(fName, "Codewords", "Amr", txtAMR.Text)
            Ini.INIWrite(fName, "Codewords", "WfZoneActive", txtWfZoneActive.Text)
            Ini.INIWrite(fName, "Codewords", "WfZoneCancelled", txtWfZoneCancelled.Text)
            Ini.INIWrite(fName, "Codewords", "AttPriTgt", txtAttPriTgt.Text)
            Ini.INIWrite(fName, "Codewords", "AttSecTgt", txtAttSecTgt.Text)
            Ini.INIWrite(fName, "Codewords", "AttSucc", txtAttSucc.Text)
            Ini.INIWrite(fName, "Codewords", "AttUnSucc", txtAttUnSucc.Text)
            Ini.INIWrite(fName, "Codewords", "TgtObs", txtTgtObs.Text)
            Ini.INIWrite(fName, "Codewords", "Reattack", txtReattack.Text)
            Ini.INIWrite(fName, "Codewords", "LastOfTgt", txtLastOfTgt.Text)
            Ini.INIWrite(fName, "Codewords", "Rtb", txtRtb.Text)
            Ini.INIWrite(fName, "Codewords", "Spoofing", txtSpoofing.Text)
            Ini.INIWrite(fName, "Codewords", "ChatterMarkPri", txtChatterMarkPri.Text)
            Ini.INIWrite(fName, "Codewords", "ChatterMarkSec", txtChatterMarkSec.Text)
            Ini.INIWrite(fName, "Codewords", "ChatterMarkTer", txtChatterMarkTer.Text)
            Ini.INIWrite(fName, "Codewords", "ChatterMarkHq", txtChatterMarkHq.Text)
            Ini.INIWrite(fName, "Codewords", "LameDuck", txtLameDuck.Text)
            Ini.INIWrite(fName, "Codewords", "WoundedBird", txtWoundedBird.Text)
            Ini.INIWrite(fName, "Codewords", "Bailout", txtBailout.Text)
            Ini.INIWrite(fName, "Codewords", "EscortRoll", txtEscortRoll.Text)
            ' The two free entries are stored as name/code pairs: txtExtra1_1 and txtExtra2_1 hold
            ' the names, txtExtra1_2 and txtExtra2_2 the codes.
            Ini.INIWrite(fName, "Codewords", "OpenName1", txtExtra1_1.Text)
            Ini.INIWrite(fName, "Codewords", "OpenCode1", txtExtra1_2.Text)
            Ini.INIWrite(fName, "Codewords", "OpenName2", txtExtra2_1.Text)
            Ini.INIWrite(fName, "Codewords", "OpenCode2", txtExtra2_2.Text)

        End If

    End Sub

    Private Sub btnLoadCodewords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadCodewords.Click

        LoadCodeWords()

    End Sub

    ''' <summary>
    ''' Reverse of SaveCodeWords: reads each key of the "Codewords" section back into its text box.
    ''' What a box receives for a key missing from the file is decided by clsIni.INIRead.
    ''' </summary>
    Private Sub LoadCodeWords()

        Dim fLoad As New OpenFileDialog
        Dim Ini As New clsIni
        Dim fName As String = fclsMain.DataCardPath & "\Codewords.ini"

        fLoad.Title = "Load Codewords"
        fLoad.FileName = "Codewords.ini"
        fLoad.InitialDirectory = fclsMain.DataCardPath
        fLoad.DefaultExt = "ini"
        fLoad.Filter = "(*.ini)|*.ini"

        ' Cancelling leaves every text box unchanged; on OK every codeword box is overwritten,
        ' even ones the file does not mention.
        If fLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then

            fName = fLoad.FileName
            Me.txtAsFragged.Text = Ini.INIRead(fName, "Codewords", "AsFragged")
            Me.txtOnStation.Text = Ini.INIRead(fName, "Codewords", "OnStation")
            Me.txtOffStation.Text = Ini.INIRead(fName, "Codewords", "OffStation")
            Me.txtPushing.Text = Ini.INIRead(fName, "Codewords", "Pushing")
            Me.txtReqRolex.Text = Ini.INIRead(fName, "Codewords", "ReqRolex")
            Me.txtRolex.Text = Ini.INIRead(fName, "Codewords", "Rolex")
            Me.txtMissionAbort.Text = Ini.INIRead(fName, "Codewords", "MissionAbort")
            Me.txtPackageAbort.Text = Ini.INIRead(fName, "Codewords", "PackageAbort")
            Me.txtMissionSucc.Text = Ini.INIRead(fName, "Codewords", "MissionSucces")
            Me.txtMissionUnSucc.Text = Ini.INIRead(fName, "Codewords", "MissionUnSucces")
            Me.txtBombJett.Text = Ini.INIRead(fName, "Codewords", "BombJett")
            Me.txtAMR.Text = Ini.INIRead(fName, "Codewords", "Amr")
            Me.txtWfZoneActive.Text = Ini.INIRead(fName, "Codewords", "WfZoneActive")
            Me.txtWfZoneCancelled.Text = Ini.INIRead(fName, "Codewords", "WfZoneCancelled")
            Me.txtAttPriTgt.Text = Ini.INIRead(fName, "Codewords", "AttPriTgt")
            Me.txtAttSecTgt.Text = Ini.INIRead(fName, "Codewords", "AttSecTgt")
            Me.txtAttSucc.Text = Ini.INIRead(fName, "Codewords", "AttSucc")
            Me.txtAttUnSucc.Text = Ini.INIRead(fName, "Codewords", "AttUnSucc")
            Me.txtTgtObs.Text = Ini.INIRead(fName, "Codewords", "TgtObs")
            Me.txtReattack.Text = Ini.INIRead(fName, "Codewords", "Reattack")
            Me.txtLastOfTgt.Text = Ini.INIRead(fName, "Codewords", "LastOfTgt")
            Me.txtRtb.Text = Ini.INIRead(fName, "Codewords", "Rtb")
            Me.txtSpoofing.Text = Ini.INIRead(fName, "Codewords", "Spoofing")
            Me.txtChatterMarkPri.Text = Ini.INIRead(fName, "Codewords", "ChatterMarkPri")
            Me.txtChatterMarkSec.Text = Ini.INIRead(fName, "Codewords", "ChatterMarkSec")
            Me.txtChatterMarkTer.Text = Ini.INIRead(fName, "Codewords", "ChatterMarkTer")
            Me.txtChatterMarkHq.Text = Ini.INIRead(fName, "Codewords", "ChatterMarkHq")
            Me.txtLameDuck.Text = Ini.INIRead(fName, "Codewords", "LameDuck")
            Me.txtWoundedBird.Text = Ini.INIRead(fName, "Codewords", "WoundedBird")
            Me.txtBailout.Text = Ini.INIRead(fName, "Codewords", "Bailout")
            Me.txtEscortRoll.Text = Ini.INIRead(fName, "Codewords", "EscortRoll")
            ' Mapping of the extra name/code boxes must mirror the writes in SaveCodeWords.
            Me.txtExtra1_1.Text = Ini.INIRead(fName, "Codewords", "OpenName1")
            Me.txtExtra1_2.Text = Ini.INIRead(fName, "Codewords", "OpenCode1")
            Me.txtExtra2_1.Text = Ini.INIRead(fName, "Codewords", "OpenName2")
            Me.txtExtra2_2.Text = Ini.INIRead(fName, "Codewords", "OpenCode2")


        End If

    End Sub

    Private Sub btnSavePackageTiming_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePackageTiming.Click

        SavePackageTiming()

    End Sub

    ''' <summary>
    ''' Saves the package timing form to an INI file under the "PackageTiming" section, using the
    ''' same dialog pattern as SaveCodeWords. LoadPackageTiming reads the identical key list back,
    ''' so both lists must change together.
    ''' </summary>
    Private Sub SavePackageTiming()

        Dim fSave As New SaveFileDialog
        Dim Ini As New clsIni
        Dim fName As String = fclsMain.DataCardPath & "\PackageTiming.ini"

        fSave.Title = "Save Package Timing"
        fSave.FileName = "PackageTiming.ini"
        fSave.InitialDirectory = fclsMain.DataCardPath
        fSave.DefaultExt = "ini"
        fSave.Filter = "(*.ini)|*.ini"

        If fSave.ShowDialog() = Windows.Forms.DialogResult.OK Then

            fName = fSave.FileName

            ' Ten numbered keys, Ramrod_0 through Ramrod_9, each paired with the text box of the
            ' same suffix.
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_0", Me.txtRamrod_0.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_1", Me.txtRamrod_1.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_2", Me.txtRamrod_2.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_3", Me.txtRamrod_3.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_4", Me.txtRamrod_4.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_5", Me.txtRamrod_5.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_6", Me.txtRamrod_6.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_7", Me.txtRamrod_7.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_8", Me.txtRamrod_8.Text)
            Ini.INIWrite(fName, "PackageTiming", "Ramrod_9", Me.txtRamrod_9.Text)

            Ini.INIWrite(fName, "PackageTiming", "Balt", Me.txtBalt.Text)
            Ini.INIWrite(fName, "PackageTiming", "Bhead", Me.txtBhead.Text)
            Ini.INIWrite(fName, "PackageTiming", "Bnum", Me.txtBnum.Text)
            Ini.INIWrite(fName, "PackageTiming", "Bfuel", Me.txtBfuel.Text)
            Ini.INIWrite(fName, "PackageTiming", "RollCall", Me.txtRollCall.Text)
            Ini.INIWrite(fName, "PackageTiming", "EobUpdate", Me.txtEobUpdate.Text)
            ' From here on, four timing items (TakeOffToPush, TotWindow, ReAttackWindow, LastOut)
            ' are each stored as six keys: the base value, then Callsign, Pri, Sec, Ter and Hq
            ' variants, each with its own text box.
            Ini.INIWrite(fName, "PackageTiming", "TakeOffToPush", Me.txtTakeOffToPush.Text)
            Ini.INIWrite(fName, "PackageTiming", "TakeOffToPushCallsign", Me.txtTakeOffToPushCallsign.Text)
            Ini.INIWrite(fName, "PackageTiming", "TakeOffToPushPri", Me.txtTakeOffToPushPri.Text)
            Ini.INIWrite(fName, "PackageTiming", "TakeOffToPushSec", Me.txtTakeOffToPushSec.Text)
            Ini.INIWrite(fName, "PackageTiming", "TakeOffToPushTer", Me.txtTakeOffToPushTer.Text)
            Ini.INIWrite(fName, "PackageTiming", "TakeOffToPushHq", Me.txtTakeOffToPushHq.Text)
            Ini.INIWrite(fName, "PackageTiming", "TotWindow", Me.txtTotWindow.Text)
            Ini.INIWrite(fName, "PackageTiming", "TotWindowCallsign", Me.txtTotWindowCallsign.Text)
            Ini.INIWrite(fName, "PackageTiming", "TotWindowPri", Me.txtTotWindowPri.Text)
            Ini.INIWrite(fName, "PackageTiming", "TotWindowSec", Me.txtTotWindowSec.Text)
            Ini.INIWrite(fName, "PackageTiming", "TotWindowTer", Me.txtTotWindowTer.Text)
            Ini.INIWrite(fName, "PackageTiming", "TotWindowHq", Me.txtTotWindowHq.Text)
            Ini.INIWrite(fName, "PackageTiming", "ReAttackWindow", Me.txtReAttackWindow.Text)
            Ini.INIWrite(fName, "PackageTiming", "ReAttackWindowCallsign", Me.txtReAttackWindowCallsign.Text)
            Ini.INIWrite(fName, "PackageTiming", "ReAttackWindowPri", Me.txtReAttackWindowPri.Text)
            Ini.INIWrite(fName, "PackageTiming", "ReAttackWindowSec", Me.txtReAttackWindowSec.Text)
            Ini.INIWrite(fName, "PackageTiming", "ReAttackWindowTer", Me.txtReAttackWindowTer.Text)
            Ini.INIWrite(fName, "PackageTiming", "ReAttackWindowHq", Me.txtReAttackWindowHq.Text)
            Ini.INIWrite(fName, "PackageTiming", "LastOut", Me.txtLastOut.Text)
            Ini.INIWrite(fName, "PackageTiming", "LastOutCallsign", Me.txtLastOutCallsign.Text)
            Ini.INIWrite(fName, "PackageTiming", "LastOutPri", Me.txtLastOutPri.Text)
            Ini.INIWrite(fName, "PackageTiming", "LastOutSec", Me.txtLastOutSec.Text)
            Ini.INIWrite(fName, "PackageTiming", "LastOutTer", Me.txtLastOutTer.Text)
            Ini.INIWrite(fName, "PackageTiming", "LastOutHq", Me.txtLastOutHq.Text)

        End If

    End Sub

    Private Sub btnLoadPackageTiming_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPackageTiming.Click

        LoadPackageTiming()

    End Sub

    ''' <summary>
    ''' Loads the package timing form from a chosen INI file, reading the same "PackageTiming" keys
    ''' that SavePackageTiming writes.
    ''' </summary>
    Private Sub LoadPackageTiming()

        Dim fLoad As New OpenFileDialog
        Dim Ini As New clsIni
        Dim fName As String = fclsMain.DataCardPath & "\PackageTiming.ini"

        fLoad.Title = "Load Package Timing"
        fLoad.FileName = "PackageTiming.ini"
        fLoad.InitialDirectory = fclsMain.DataCardPath
        fLoad.DefaultExt = "ini"
        fLoad.Filter = "(*.ini)|*.ini"

        ' Cancelling the dialog keeps the current values; on OK all forty boxes are reassigned
        ' from the file.
        If fLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then

            fName = fLoad.FileName

            Me.txtRamrod_0.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_0")
            Me.txtRamrod_1.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_1")
            Me.txtRamrod_2.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_2")
            Me.txtRamrod_3.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_3")
            Me.txtRamrod_4.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_4")
            Me.txtRamrod_5.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_5")
            Me.txtRamrod_6.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_6")
            Me.txtRamrod_7.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_7")
            Me.txtRamrod_8.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_8")
            Me.txtRamrod_9.Text = Ini.INIRead(fName, "PackageTiming", "Ramrod_9")

            Me.txtBalt.Text = Ini.INIRead(fName, "PackageTiming", "Balt")
            Me.txtBhead.Text = Ini.INIRead(fName, "PackageTiming", "Bhead")
            Me.txtBnum.Text = Ini.INIRead(fName, "PackageTiming", "Bnum")
            Me.txtBfuel.Text = Ini.INIRead(fName, "PackageTiming", "Bfuel")
            Me.txtRollCall.Text = Ini.INIRead(fName, "PackageTiming", "RollCall")
            Me.txtEobUpdate.Text = Ini.INIRead(fName, "PackageTiming", "EobUpdate")
            Me.txtTakeOffToPush.Text = Ini.INIRead(fName, "PackageTiming", "TakeOffToPush")
            Me.txtTakeOffToPushCallsign.Text = Ini.INIRead(fName, "PackageTiming", "TakeOffToPushCallsign")
            Me.txtTakeOffToPushPri.Text = Ini.INIRead(fName, "PackageTiming", "TakeOffToPushPri")
            Me.txtTakeOffToPushSec.Text = Ini.INIRead(fName, "PackageTiming", "TakeOffToPushSec")
            Me.txtTakeOffToPushTer.Text = Ini.INIRead(fName, "PackageTiming", "TakeOffToPushTer")
            Me.txtTakeOffToPushHq.Text = Ini.INIRead(fName, "PackageTiming", "TakeOffToPushHq")
            Me.txtTotWindow.Text = Ini.INIRead(fName, "PackageTiming", "TotWindow")
            Me.txtTotWindowCallsign.Text = Ini.INIRead(fName, "PackageTiming", "TotWindowCallsign")
            Me.txtTotWindowPri.Text = Ini.INIRead(fName, "PackageTiming", "TotWindowPri")
            Me.txtTotWindowSec.Text = Ini.INIRead(fName, "PackageTiming", "TotWindowSec")
            Me.txtTotWindowTer.Text = Ini.INIRead(fName, "PackageTiming", "TotWindowTer")
            Me.txtTotWindowHq.Text = Ini.INIRead(fName, "PackageTiming", "TotWindowHq")
            Me.txtReAttackWindow.Text = Ini.INIRead(fName, "PackageTiming", "ReAttackWindow")
            Me.txtReAttackWindowCallsign.Text = Ini.INIRead(fName, "PackageTiming", "ReAttackWindowCallsign")
            Me.txtReAttackWindowPri.Text = Ini.INIRead(fName, "PackageTiming", "ReAttackWindowPri")
            Me.txtReAttackWindowSec.Text = Ini.INIRead(fName, "PackageTiming", "ReAttackWindowSec")
            Me.txtReAttackWindowTer.Text = Ini.INIRead(fName, "PackageTiming", "ReAttackWindowTer")
            Me.txtReAttackWindowHq.Text = Ini.INIRead(fName, "PackageTiming", "ReAttackWindowHq")
            Me.txtLastOut.Text = Ini.INIRead(fName, "PackageTiming", "LastOut")
            Me.txtLastOutCallsign.Text = Ini.INIRead(fName, "PackageTiming", "LastOutCallsign")
            Me.txtLastOutPri.Text = Ini.INIRead(fName, "PackageTiming", "LastOutPri")
            Me.txtLastOutSec.Text = Ini.INIRead(fName, "PackageTiming", "LastOutSec")
            Me.txtLastOutTer.Text = Ini.INIRead(fName, "PackageTiming", "LastOutTer")
            Me.txtLastOutHq.Text = Ini.INIRead(fName, "PackageTiming", "LastOutHq")

        End If


    End Sub

    ''' <summary>
    ''' Toggles the flight plan between latitude/longitude display and bearing/distance display;
    ''' each call flips the mode, so two calls restore the original state.
    ''' </summary>
    Public Sub SetSwing()

        ' blnSwing True means bearing/distance mode is active, so this branch switches back to
        ' latitude/longitude.
        If blnSwing Then

            blnSwing = False
            Me.lblLat.Text = "Latitude"
            Me.lblLon.Text = "Longitude"

        Else

            blnSwing = True
            Me.lblLat.Text = "Brg"
            Me.lblLon.Text = "Dist"

        End If

        ' The plan is refilled after the flag and labels change so FillFltPlan sees the new mode.
        ' Any exception it raises is discarded, so the toggle and labels stay changed even if the
        ' refill fails.
        Try

            FillFltPlan()

        Catch ex As Exception

        End Try

    End Sub

#Region " Can be moved "

    ''' <summary>
    ''' Loads the reform plan image and scales it to fit a 369 by 260 box. Reading all bytes into a
    ''' MemoryStream first means the Bitmap does not keep the file itself open.
    ''' </summary>
    Private Sub LoadReformPlan(ByVal fName As String)

        If System.IO.File.Exists(fName) Then
            '
            ' file exists
            '
            bmpReformPlan = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fName)))

            ' Each ratio tells how many times larger the image is than the box along that axis;
            ' the larger ratio decides the scale, so the whole image fits with its aspect ratio
            ' kept. Example: a 738 by 260 image gives scaleY 1 and scaleX 2, so scale is 0.5 and
            ' the thumbnail is 369 by 130.
            Dim scaleY As Single = bmpReformPlan.Height / 260
            Dim scaleX As Single = bmpReformPlan.Width / 369
            Dim scale As Single

            ' A smaller image is enlarged by the same rule: 100 by 100 gives scaleY about 0.385
            ' and scaleX about 0.271, so scale is about 2.6 and the thumbnail becomes 260 by 260.
            If scaleY >= scaleX Then
                scale = 1 / scaleY
            Else
                scale = 1 / scaleX
            End If

            ' CInt rounds the scaled sizes to whole pixels, so one side may differ from the box by
            ' a pixel.
            Dim thumbnail As New Bitmap(CInt(bmpReformPlan.Width * scale), CInt(bmpReformPlan.Height * scale))
            Dim g As Graphics = Graphics.FromImage(thumbnail)
            ' The image is drawn one pixel wider and taller than the thumbnail; the surplus falls
            ' outside the bitmap and is clipped, so the scaled image reaches the last row and
            ' column.
            g.DrawImage(bmpReformPlan, 0, 0, thumbnail.Width + 1, thumbnail.Height + 1)
            ' The field now holds only the thumbnail; the full-size image is no longer kept.
            bmpReformPlan = thumbnail

            picReformPlan.BackgroundImage = bmpReformPlan
            ' Forces an immediate repaint of the control so the new background shows at once; the
            ' other plan loaders leave repainting to the normal paint cycle.
            Me.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Same load-and-fit procedure as LoadReformPlan, for the holding plan picture.
    ''' </summary>
    Private Sub LoadHoldingPlan(ByVal fName As String)

        If System.IO.File.Exists(fName) Then
            '
            ' file exists
            '
            bmpHoldingPlan = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fName)))

            ' Holding plan box is 767 by 261; a 1534 by 261 image would scale by 0.5 to 767 by
            ' 131.
            Dim scaleY As Single = bmpHoldingPlan.Height / 261
            Dim scaleX As Single = bmpHoldingPlan.Width / 767
            Dim scale As Single

            If scaleY >= scaleX Then
                scale = 1 / scaleY
            Else
                scale = 1 / scaleX
            End If

            Dim thumbnail As New Bitmap(CInt(bmpHoldingPlan.Width * scale), CInt(bmpHoldingPlan.Height * scale))
            Dim g As Graphics = Graphics.FromImage(thumbnail)
            g.DrawImage(bmpHoldingPlan, 0, 0, thumbnail.Width + 1, thumbnail.Height + 1)
            bmpHoldingPlan = thumbnail

            picHoldingPlan.BackgroundImage = bmpHoldingPlan

        End If

    End Sub

    ''' <summary>
    ''' Same load-and-fit procedure, for the ingress plan picture.
    ''' </summary>
    Private Sub LoadIngressPlan(ByVal fName As String)

        If System.IO.File.Exists(fName) Then
            '
            ' file exists
            '
            bmpIngressPlan = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fName)))

            ' Ingress plan box is 762 by 202; a 762 by 404 image has scaleY 2 and scaleX 1, so it
            ' scales by 0.5 to 381 by 202.
            Dim scaleY As Single = bmpIngressPlan.Height / 202
            Dim scaleX As Single = bmpIngressPlan.Width / 762
            Dim scale As Single

            If scaleY >= scaleX Then
                scale = 1 / scaleY
            Else
                scale = 1 / scaleX
            End If

            Dim thumbnail As New Bitmap(CInt(bmpIngressPlan.Width * scale), CInt(bmpIngressPlan.Height * scale))
            Dim g As Graphics = Graphics.FromImage(thumbnail)
            g.DrawImage(bmpIngressPlan, 0, 0, thumbnail.Width + 1, thumbnail.Height + 1)
            bmpIngressPlan = thumbnail

            picIngressPlan.BackgroundImage = bmpIngressPlan

        End If

    End Sub

    ''' <summary>
    ''' Same load-and-fit procedure, for the target plan picture chosen in picTargetPlan_Click.
    ''' </summary>
    Private Sub LoadTargetPlan(ByVal fName As String)

        If System.IO.File.Exists(fName) Then
            '
            ' file exists
            '
            bmpTargetPlan = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fName)))

            ' Target plan box is 762 by 174, the flattest of the four, so most images are limited
            ' by their height here.
            Dim scaleY As Single = bmpTargetPlan.Height / 174
            Dim scaleX As Single = bmpTargetPlan.Width / 762
            Dim scale As Single

            If scaleY >= scaleX Then
                scale = 1 / scaleY
            Else
                scale = 1 / scaleX
            End If

            Dim thumbnail As New Bitmap(CInt(bmpTargetPlan.Width * scale), CInt(bmpTargetPlan.Height * scale))
            Dim g As Graphics = Graphics.FromImage(thumbnail)
            g.DrawImage(bmpTargetPlan, 0, 0, thumbnail.Width + 1, thumbnail.Height + 1)
            bmpTargetPlan = thumbnail

            picTargetPlan.BackgroundImage = bmpTargetPlan

        End If

    End Sub

    ''' <summary>
    ''' Renders the comm card with CreateJpgComm and saves it in the format given by the file
    ''' extension. The result is True only when a file was written.
    ''' </summary>
    Private Function SaveComm(ByVal fName As String) As Boolean

        ' GetExtension returns the extension with its dot, which is what the comparisons below
        ' expect.
        Dim fExt As String = System.IO.Path.GetExtension(fName)
        Dim bmpComm As Bitmap = CreateJpgComm()

        ' The comparison is exact and case-sensitive: only ".jpg", ".bmp" and ".png" are written,
        ' so "card.JPG" or "card.jpeg" writes nothing and the function returns its default False.
        If fExt = ".jpg" Then

            bmpComm.Save(fName, Imaging.ImageFormat.Jpeg)
            SaveComm = True

        ElseIf fExt = ".bmp" Then

            bmpComm.Save(fName, Imaging.ImageFormat.Bmp)
            SaveComm = True

        ElseIf fExt = ".png" Then

            bmpComm.Save(fName, Imaging.ImageFormat.Png)
            SaveComm = True

        End If

        ' The rendered bitmap is released whether or not anything was saved.
        bmpComm.Dispose()

    End Function

    ''' <summary>
    ''' Saves only the left half of the rendered comm card. The half size is measured from
    ''' pnlPage_2's background image, not from the rendered bitmap, so the two are expected to have
    ''' the same dimensions for the cut to fall in the middle.
    ''' </summary>
    Private Function SaveCommA5Left(ByVal fName As String) As Boolean

        Dim fExt As String = System.IO.Path.GetExtension(fName)
        Dim bmpComm As Bitmap = CreateJpgComm()

        ' Get the image from the source.
        Dim width As Integer = CInt(pnlPage_2.BackgroundImage.Width / 2)
        ' Half width is rounded by CInt: a 1654 pixel wide background gives 827, while an odd 1655
        ' gives 827.5, which rounds to the even 828.
        Dim height As Integer = pnlPage_2.BackgroundImage.Height

        ' Target bitmap is exactly one half-page in size; the source region is copied into it at
        ' the same pixel scale, so nothing is stretched.
        Dim bmpCommA5 As New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmpCommA5)

        ' Mark the demo rectangle.
        Dim demoRect As New Rectangle(0, 0, width, height)

        ' Mark the area of the image that we'll copy.
        Dim subsetRect As New Rectangle(0, 0, width, height)

        ' Copy the rectangle.
        g.DrawImage(bmpComm, subsetRect, demoRect, GraphicsUnit.Pixel)
        ' Graphics is released before saving so drawing is complete when the bitmap is written.
        g.Dispose()

        ' Same extension rule as SaveComm: only exact ".jpg", ".bmp" or ".png" produce a file and
        ' a True result.
        If fExt = ".jpg" Then

            bmpCommA5.Save(fName, Imaging.ImageFormat.Jpeg)
            SaveCommA5Left = True

        ElseIf fExt = ".bmp" Then

            bmpCommA5.Save(fName, Imaging.ImageFormat.Bmp)
            SaveCommA5Left = True

        ElseIf fExt = ".png" Then

            bmpCommA5.Save(fName, Imaging.ImageFormat.Png)
            SaveCommA5Left = True

        End If

        ' Only the full rendered card is disposed here; the half-page bitmap is the one that was
        ' saved.
        bmpComm.Dispose()

    End Function

    ''' <summary>
    ''' Saves the right half of the rendered comm card; identical to SaveCommA5Left except that the
    ''' copied region starts at the middle of the page.
    ''' </summary>
    Private Function SaveCommA5Right(ByVal fName As String) As Boolean

        Dim fExt As String = System.IO.Path.GetExtension(fName)
        Dim bmpComm As Bitmap = CreateJpgComm()

        ' Get the image from the source.
        Dim width As Integer = CInt(pnlPage_2.BackgroundImage.Width / 2)
        ' The source rectangle below starts at x equal to the half width, so with a 1654 pixel
        ' background it copies columns 827 through 1653 into columns 0 through 826 of the new
        ' bitmap.
        Dim height As Integer = pnlPage_2.BackgroundImage.Height

        Dim bmpCommA5 As New Bitmap(width, height)
        Dim g As Graphics = Graphics.FromImage(bmpCommA5)

        ' Mark the demo rectangle.
        Dim demoRect As New Rectangle(width, 0, width, height)

        ' Mark the area of the image that we'll copy.
        Dim subsetRect As New Rectangle(0, 0, width, height)

        ' Copy the rectangle.
        g.DrawImage(bmpComm, subsetRect, demoRect, GraphicsUnit.Pixel)
        ' Drawing is finished before the half-page is written to disk.
        g.Dispose()

        ' Unrecognised or differently cased extensions save nothing and leave the result False.
        If fExt = ".jpg" Then

            bmpCommA5.Save(fName, Imaging.ImageFormat.Jpeg)
            SaveCommA5Right = True

        ElseIf fExt = ".bmp" Then

            bmpCommA5.Save(fName, Imaging.ImageFormat.Bmp)
            SaveCommA5Right = True

        ElseIf fExt = ".png" Then

            bmpCommA5.Save(fName, Imaging.ImageFormat.Png)
            SaveCommA5Right = True

        End If

        ' The full card from CreateJpgComm is released after the half has been saved.
        bmpComm.Dispose()

    End Function

#End Region

End Class
