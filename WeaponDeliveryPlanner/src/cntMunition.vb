Imports dbwdp

''' <summary>
''' The munition view: lists the records of the database's Munition.xml (dbwdp Munition.ReadMunition)
''' and shows the chosen one's data.
''' </summary>
Public Class cntMunition

    Private ProgramPath As String
    Private DatabasePath As String
    Private dtMunition() As DatabaseStructs.Munition

    Private Sub cntMunition_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ProgramPath = My.Application.Info.DirectoryPath
        ' DatabasePath is set only in Load, so a ReadMunition call made before Load passes
        ' Nothing.
        DatabasePath = ProgramPath & "\Database\"
        ReadMunition()
    End Sub

    Public Sub ReadMunition()
        Dim M As New dbwdp.Munition
        dtMunition = M.ReadMunition(DatabasePath)
        ' The list and text are cleared before the Nothing check, so a failed read leaves an empty
        ' view.
        lstMunition.Items.Clear()
        txtInfo.Text = ""
        If dtMunition Is Nothing Then Exit Sub
        For i As Integer = 0 To dtMunition.Length - 1
            lstMunition.Items.Add(dtMunition(i).Name)
        Next
        ' Setting SelectedIndex raises SelectedIndexChanged, which fills txtInfo with the first
        ' record.
        If lstMunition.Items.Count > 0 Then lstMunition.SelectedIndex = 0
    End Sub

    Private Sub lstMunition_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstMunition.SelectedIndexChanged
        If lstMunition.SelectedIndex < 0 Then Exit Sub
        ' List positions equal array positions, because one item is added per record in array
        ' order, duplicate names included.
        Dim M As DatabaseStructs.Munition = dtMunition(lstMunition.SelectedIndex)
        ' NatoOpfor 0 shows NATO, 1 shows OPFOR, and any other value leaves Side blank. The empty
        ' entry puts a blank line before the four text fields, and empty text fields still add
        ' their own lines.
        Dim Lines() As String = {"Name: " & M.Name, "Side: " & If(M.NatoOpfor = 0, "NATO", If(M.NatoOpfor = 1, "OPFOR", "")), _
            "Country: " & M.Country, "Type: " & M.Type, "Weight: " & M.Weight, "Damage: " & M.Damage, _
            "Blast radius: " & M.BlastRadius, "Drag: " & M.Drag, "Warhead: " & M.Warhead, "Container: " & M.Container, _
            "Fuse: " & M.Fuse, "Guidance: " & M.Guidance, "Targets: " & M.Targets, "", M.Explanation, M.Explanation2, _
            M.Translation, M.Translation2}
        txtInfo.Text = String.Join(Environment.NewLine, Lines)
    End Sub

End Class
