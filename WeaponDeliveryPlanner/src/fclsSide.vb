' Lets the user pick one of seven teams and keeps the choice in Side. On load, each button's
' caption comes from fclsMain.TeamBasicInfoTable entries 1 through 7, passed through L.FixName. A
' button is left enabled and green only when fclsMain.PackageTable holds at least one package
' owned by that team; otherwise it is disabled and light gray. Clicking a button only records that
' button's team number, which the code that shows this form reads afterwards.
Imports BMSUtils

Public Class fclsSide

    ''' <summary>
    ''' Helper whose FixName formats the raw team names before they become button captions.
    ''' </summary>
    Private L As New CampLib()

    ''' <summary>
    ''' Team number from 1 to 7 set by the most recent button click; it stays 0 if no button was
    ''' clicked.
    ''' </summary>
    Public Side As Integer

    Private Sub fclsSide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnTeam1.Text = L.FixName(fclsMain.TeamBasicInfoTable(1).teamName)
        btnTeam2.Text = L.FixName(fclsMain.TeamBasicInfoTable(2).teamName)
        btnTeam3.Text = L.FixName(fclsMain.TeamBasicInfoTable(3).teamName)
        btnTeam4.Text = L.FixName(fclsMain.TeamBasicInfoTable(4).teamName)
        btnTeam5.Text = L.FixName(fclsMain.TeamBasicInfoTable(5).teamName)
        btnTeam6.Text = L.FixName(fclsMain.TeamBasicInfoTable(6).teamName)
        btnTeam7.Text = L.FixName(fclsMain.TeamBasicInfoTable(7).teamName)

        ' When PackageTable is Nothing, this block is skipped and every button keeps its designer
        ' Enabled state and color. An empty table gives the same result, because the loops never
        ' run.
        If Not IsNothing(fclsMain.PackageTable) Then

            ' On every pass the button is reset to disabled gray, and it is re-enabled only when a
            ' package owned by team 1 turns up. Exit For then keeps that enabled state. Example:
            ' if the owners are {3, 5}, buttons 3 and 5 end green and enabled, and the other five
            ' end gray and disabled.
            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam1.Enabled = False
                btnTeam1.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 1 Then
                    btnTeam1.Enabled = True
                    btnTeam1.ForeColor = Color.Green
                    Exit For
                End If
            Next

            ' Same scan as above for team 2; each loop checks owner against its own fixed team
            ' number.
            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam2.Enabled = False
                btnTeam2.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 2 Then
                    btnTeam2.Enabled = True
                    btnTeam2.ForeColor = Color.Green
                    Exit For
                End If
            Next

            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam3.Enabled = False
                btnTeam3.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 3 Then
                    btnTeam3.Enabled = True
                    btnTeam3.ForeColor = Color.Green
                    Exit For
                End If
            Next

            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam4.Enabled = False
                btnTeam4.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 4 Then
                    btnTeam4.Enabled = True
                    btnTeam4.ForeColor = Color.Green
                    Exit For
                End If
            Next

            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam5.Enabled = False
                btnTeam5.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 5 Then
                    btnTeam5.Enabled = True
                    btnTeam5.ForeColor = Color.Green
                    Exit For
                End If
            Next

            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam6.Enabled = False
                btnTeam6.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 6 Then
                    btnTeam6.Enabled = True
                    btnTeam6.ForeColor = Color.Green
                    Exit For
                End If
            Next

            For idx As Integer = 0 To fclsMain.PackageTable.Length - 1
                btnTeam7.Enabled = False
                btnTeam7.ForeColor = Color.LightGray
                If fclsMain.PackageTable(idx).owner = 7 Then
                    btnTeam7.Enabled = True
                    btnTeam7.ForeColor = Color.Green
                    Exit For
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Each handler stores its button's fixed team number in Side. A disabled button raises no
    ''' Click, so only teams that own a package can be chosen.
    ''' </summary>
    Private Sub btnTeam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam1.Click
        Side = 1
    End Sub

    Private Sub btnTeam2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam2.Click
        Side = 2
    End Sub

    Private Sub btnTeam3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam3.Click
        Side = 3
    End Sub

    Private Sub btnTeam4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam4.Click
        Side = 4
    End Sub

    Private Sub btnTeam5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam5.Click
        Side = 5
    End Sub

    Private Sub btnTeam6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam6.Click
        Side = 6
    End Sub

    Private Sub btnTeam7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeam7.Click
        Side = 7
    End Sub

End Class
