' Fills the data card control from a mission file and loads its page backgrounds and plan images.
' LoadBriefingCard reads each value from the "Briefing" section of an INI file through clsIni and
' copies it straight into a label or text box, then records the file in
' fclsMain.strLastDataCardFile. LoadBackgroundPics builds image paths from fclsMain.DataCardPath
' and sets the two page panels' backgrounds when those files exist. It then hands each of the four
' plan image paths to its own loader, falling back to the program folder's DataCards\PlanPic copy.
' Both methods share cursor, path and last-file state through fclsMain.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging

Imports System.XML.XPath
Imports System.Xml.Serialization

Imports System.IO

Partial Public Class cntDataCard
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' load and fill the briefing card with data from ini file
    ''' </summary>
    Public Sub LoadBriefingCard(ByVal fName As String)
        ' The wait cursor stays until every key has been read; it is set back to Arrow only at the
        ' very end, after the file name is stored.
        fclsMain.Cursor = Cursors.WaitCursor

        ' One reader serves all keys, each read from the "Briefing" section; the numbered keys
        ' (Situation1-5, Intel1-9, Objective1-10, Notes1-12) map one to one onto the numbered text
        ' boxes, so a new field needs both a key and a control.
        Dim INI As New clsIni

        '=== Header data ===
        lblBrfMission.Text = INI.INIRead(fName, "Briefing", "MissionName")
        lblBrfPackage.Text = INI.INIRead(fName, "Briefing", "Package")
        lblBrfCallsign.Text = INI.INIRead(fName, "Briefing", "Callsign")

        lblBrfAirbase.Text = INI.INIRead(fName, "Briefing", "Airbase")
        lblBrfAircraft.Text = INI.INIRead(fName, "Briefing", "Aircraft")
        lblBrfSquad.Text = INI.INIRead(fName, "Briefing", "Squadron")

        txtBrfDescription.Text = INI.INIRead(fName, "Briefing", "Description")
        txtBrfYourTask.Text = INI.INIRead(fName, "Briefing", "Task")

        lblBrfTakeOff.Text = INI.INIRead(fName, "Briefing", "TakeoffTime")
        lblBrfTot.Text = INI.INIRead(fName, "Briefing", "TOT")
        txtBrfYourDescription.Text = INI.INIRead(fName, "Briefing", "YourDescp")

        '=== Body data ===
        txtBrfSituation1.Text = INI.INIRead(fName, "Briefing", "Situation1")
        txtBrfSituation2.Text = INI.INIRead(fName, "Briefing", "Situation2")
        txtBrfSituation3.Text = INI.INIRead(fName, "Briefing", "Situation3")
        txtBrfSituation4.Text = INI.INIRead(fName, "Briefing", "Situation4")
        txtBrfSituation5.Text = INI.INIRead(fName, "Briefing", "Situation5")

        txtBrfIntel1.Text = INI.INIRead(fName, "Briefing", "Intel1")
        txtBrfIntel2.Text = INI.INIRead(fName, "Briefing", "Intel2")
        txtBrfIntel3.Text = INI.INIRead(fName, "Briefing", "Intel3")
        txtBrfIntel4.Text = INI.INIRead(fName, "Briefing", "Intel4")
        txtBrfIntel5.Text = INI.INIRead(fName, "Briefing", "Intel5")
        txtBrfIntel6.Text = INI.INIRead(fName, "Briefing", "Intel6")
        txtBrfIntel7.Text = INI.INIRead(fName, "Briefing", "Intel7")
        txtBrfIntel8.Text = INI.INIRead(fName, "Briefing", "Intel8")
        txtBrfIntel9.Text = INI.INIRead(fName, "Briefing", "Intel9")

        txtBrfObjective1.Text = INI.INIRead(fName, "Briefing", "Objective1")
        txtBrfObjective2.Text = INI.INIRead(fName, "Briefing", "Objective2")
        txtBrfObjective3.Text = INI.INIRead(fName, "Briefing", "Objective3")
        txtBrfObjective4.Text = INI.INIRead(fName, "Briefing", "Objective4")
        txtBrfObjective5.Text = INI.INIRead(fName, "Briefing", "Objective5")
        txtBrfObjective6.Text = INI.INIRead(fName, "Briefing", "Objective6")
        txtBrfObjective7.Text = INI.INIRead(fName, "Briefing", "Objective7")
        txtBrfObjective8.Text = INI.INIRead(fName, "Briefing", "Objective8")
        txtBrfObjective9.Text = INI.INIRead(fName, "Briefing", "Objective9")
        txtBrfObjective10.Text = INI.INIRead(fName, "Briefing", "Objective10")

        '=== Page 2 data ===
        txtBrfNotes1.Text = INI.INIRead(fName, "Briefing", "Notes1")
        txtBrfNotes2.Text = INI.INIRead(fName, "Briefing", "Notes2")
        txtBrfNotes3.Text = INI.INIRead(fName, "Briefing", "Notes3")
        txtBrfNotes4.Text = INI.INIRead(fName, "Briefing", "Notes4")
        txtBrfNotes5.Text = INI.INIRead(fName, "Briefing", "Notes5")
        txtBrfNotes6.Text = INI.INIRead(fName, "Briefing", "Notes6")
        txtBrfNotes7.Text = INI.INIRead(fName, "Briefing", "Notes7")
        txtBrfNotes8.Text = INI.INIRead(fName, "Briefing", "Notes8")
        txtBrfNotes9.Text = INI.INIRead(fName, "Briefing", "Notes9")
        txtBrfNotes10.Text = INI.INIRead(fName, "Briefing", "Notes10")
        txtBrfNotes11.Text = INI.INIRead(fName, "Briefing", "Notes11")
        txtBrfNotes12.Text = INI.INIRead(fName, "Briefing", "Notes12")
        ' Set only after all fields are filled, so it names the card now on screen.
        fclsMain.strLastDataCardFile = fName
        fclsMain.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Load background picture for data card and coordination form
    ''' </summary>
    Public Sub LoadBackgroundPics()
        Dim strPath As String
        Dim strFile As String

        strPath = fclsMain.DataCardPath
        ' Only a Nothing path falls back to the application folder; the path must end in a
        ' backslash because file names are appended directly.
        If strPath Is Nothing Then strPath = My.Application.Info.DirectoryPath & "\DataCards\"

        strFile = strPath & "DataCard.jpg"

        If File.Exists(strFile) Then
            Try
                ' Reading the bytes into a MemoryStream closes the file at once instead of locking
                ' it for the image's lifetime; the stream is left open because the image needs its
                ' source stream. Any load error is swallowed and the panel keeps its previous
                ' background.
                pnlPage_1.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
            Catch ex As Exception

            End Try
        End If

        ' The second page follows the same rules; a missing or unreadable file leaves pnlPage_2
        ' unchanged.
        strFile = strPath & "Coordination.jpg"

        If File.Exists(strFile) Then
            Try
                pnlPage_2.BackgroundImage = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
            Catch ex As Exception

            End Try
        End If

        ' No Nothing check here: VB's & treats Nothing as an empty string. Example: DataCardPath
        ' "C:\Cards\" tries "C:\Cards\PlanPic\ReformPlan.jpg"; if that is absent and ProgramPath
        ' is "C:\App", the path becomes "C:\App\DataCards\PlanPic\ReformPlan.jpg".
        strPath = fclsMain.DataCardPath & "PlanPic\"
        strFile = strPath & "ReformPlan.jpg"
        If Not File.Exists(strFile) Then
            strPath = fclsMain.ProgramPath & "\DataCards\PlanPic\"
            strFile = strPath & "ReformPlan.jpg"
        End If
        ' The fallback path is passed on without an existence check, so the loader receives it
        ' even when that file is missing too.
        LoadReformPlan(strFile)

        strPath = fclsMain.DataCardPath & "PlanPic\"
        strFile = strPath & "HoldingPlan.jpg"
        If Not File.Exists(strFile) Then
            strPath = fclsMain.ProgramPath & "\DataCards\PlanPic\"
            strFile = strPath & "HoldingPlan.jpg"
        End If
        ' Holding, ingress and target plans repeat the same two-step lookup, each with its own
        ' loader.
        LoadHoldingPlan(strFile)

        strPath = fclsMain.DataCardPath & "PlanPic\"
        strFile = strPath & "IngressPlan.jpg"
        If Not File.Exists(strFile) Then
            strPath = fclsMain.ProgramPath & "\DataCards\PlanPic\"
            strFile = strPath & "IngressPlan.jpg"
        End If
        LoadIngressPlan(strFile)

        strPath = fclsMain.DataCardPath & "PlanPic\"
        strFile = strPath & "TargetPlan.jpg"
        If Not File.Exists(strFile) Then
            strPath = fclsMain.ProgramPath & "\DataCards\PlanPic\"
            strFile = strPath & "TargetPlan.jpg"
        End If
        LoadTargetPlan(strFile)

    End Sub

End Class
