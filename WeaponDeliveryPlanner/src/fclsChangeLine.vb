' Lets the user choose which area from the shared area table is assigned to each of four lines,
' starting from the areas the DTC currently reports. On load, tanker tracks are added once to the
' shared area table. The four combo boxes are then filled with the current theater's area names
' plus two fixed choices, and each box preselects the area the DTC holds for its line. Apply turns
' each chosen name back into an area-table index, or -1 for a random line, and stores it on
' fclsMain. All data read and written lives on fclsMain, so tanker rows added here persist for
' later openings.
Imports BMSLocation
Imports BMSUtils

Public Class fclsChangeLine
    ' ====================================================================================
    '                    CHANGE LINE FROM DTC
    ' ====================================================================================

    Private L As New CampLib

#Region " Initialization "

    Public Sub New()
        '
        ' This call is required by the Windows Form Designer.
        '
        InitializeComponent()
        '
        ' Add any initialization after the InitializeComponent() call.
        '
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub

#End Region

    Private Sub fclsChangeLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' FillTanker must run before FillArea so the tanker rows are already in AreaTable, tagged
        ' with the current theater, when the lists are built.
        FillTanker()
        FillArea()

        ' Seleziono le Aree del DTC in Memoria e Ricavo Indice
        Dim strLine1 As String = fclsMain.cntDTC.FindArea(1)
        Dim strLine2 As String = fclsMain.cntDTC.FindArea(2)
        Dim strLine3 As String = fclsMain.cntDTC.FindArea(3)
        Dim strLine4 As String = fclsMain.cntDTC.FindArea(4)

        ' Select Area 1
        Try
            ' If the stored line is not in the list, the line falls back to the first entry of
            ' the sorted list.
            cboArea1.SelectedItem = cboArea1.Items(cboArea1.Items.IndexOf(strLine1))
        Catch ex As Exception
            cboArea1.SelectedIndex = 0
        End Try

        Try
            cboArea2.SelectedItem = cboArea2.Items(cboArea2.Items.IndexOf(strLine2))
        Catch ex As Exception
            cboArea2.SelectedIndex = 0
        End Try

        Try
            cboArea3.SelectedItem = cboArea3.Items(cboArea3.Items.IndexOf(strLine3))
        Catch ex As Exception
            cboArea3.SelectedIndex = 0
        End Try

        Try
            cboArea4.SelectedItem = cboArea4.Items(cboArea4.Items.IndexOf(strLine4))
        Catch ex As Exception
            cboArea4.SelectedIndex = 0
        End Try

        ' Gives keyboard focus to the first line's box once all four selections are made.
        cboArea1.Select()

    End Sub

    ''' <summary>Fills controls with area data.</summary>
    Private Sub FillArea()

        ' Fill ComboBoxes
        Try
            cboArea1.Items.Clear()

            ' The two fixed choices go in before any area names, but the later sort reorders them
            ' alphabetically among the areas.
            cboArea1.Items.Add("No Line")
            cboArea1.Items.Add("Random Line")

            cboArea2.Items.Add("No Line")
            cboArea2.Items.Add("Random Line")

            cboArea3.Items.Add("No Line")
            cboArea3.Items.Add("Random Line")

            cboArea4.Items.Add("No Line")
            cboArea4.Items.Add("Random Line")

            Dim strAreaName As String
            Dim t As Integer
            ' Only rows whose TheaterId equals the current theater are offered; rows from other
            ' theaters stay in the table but never appear in the lists.
            For t = 0 To fclsMain.numAreas - 1
                ' The wait cursor is set on every pass, and is restored only after the loop or
                ' after an error is reported.
                Me.Cursor = Cursors.WaitCursor
                If fclsMain.AreaTable(t).TheaterId = fclsMain.intTheaterID Then
                    ' AREA ROW CONTENT   #######################################
                    strAreaName = L.FixName(New String(fclsMain.AreaTable(t).name))
                    ' If String= None, add Nothing (not possible to insert none if no row is target
                    If strAreaName <> "None" AndAlso strAreaName <> "No Line" Then
                        ' A failed add for one name is swallowed so the remaining areas are still
                        ' listed.
                        Try
                            cboArea1.Items.Add(strAreaName)
                            cboArea2.Items.Add(strAreaName)
                            cboArea3.Items.Add(strAreaName)
                            cboArea4.Items.Add(strAreaName)
                        Catch ex As Exception
                            ' Ignored (Supress errore se inserito)
                        End Try
                    End If
                End If
            Next t

            ' Setting Sorted sorts the items already present, so index 0, used as the fallback on
            ' load, is the alphabetically first entry.
            cboArea1.Sorted = True
            cboArea2.Sorted = True
            cboArea3.Sorted = True
            cboArea4.Sorted = True

        Catch ex As Exception
            ' Any other error stops filling at that row and reports it; items added before the
            ' error remain in the lists.
            MessageBox.Show("An error has occurred! (Area) Error: " & ex.Message, "Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

#Region " Special Assign - Tanker "

    Private Sub FillTanker()

        ' TankerAdded lives on fclsMain, so reopening this dialog never adds the same tanker
        ' tracks twice.
        If fclsMain.TankerAdded = False Then
            If fclsMain.TankerNR > 0 Then
                ' Aggiunge le Tanker Track al Database in Memoria
                For i As Integer = 0 To fclsMain.TankerNR - 1
                    ' Resize Area Table
                    ReDim Preserve fclsMain.AreaTable(fclsMain.numAreas + fclsMain.TankerNR - 1)
                    ' Leggo Nome e Punti nelle Tracce del Mission File
                    fclsMain.AreaTable(fclsMain.numAreas).name = fclsMain.tblTankerTrack(i).Name
                    fclsMain.AreaTable(fclsMain.numAreas).TheaterId = fclsMain.intTheaterID
                    ' X takes the Falcon Y value and Y takes the Falcon X value, so the axes are
                    ' swapped on purpose for every point.
                    fclsMain.AreaTable(fclsMain.numAreas).Point1_X = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconY_1)
                    fclsMain.AreaTable(fclsMain.numAreas).Point1_Y = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconX_1)
                    fclsMain.AreaTable(fclsMain.numAreas).Point2_X = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconY_2)
                    fclsMain.AreaTable(fclsMain.numAreas).Point2_Y = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconX_2)
                    fclsMain.AreaTable(fclsMain.numAreas).Point3_X = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconY_3)
                    fclsMain.AreaTable(fclsMain.numAreas).Point3_Y = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconX_3)
                    fclsMain.AreaTable(fclsMain.numAreas).Point4_X = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconY_4)
                    fclsMain.AreaTable(fclsMain.numAreas).Point4_Y = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconX_4)
                    ' Point 5 repeats point 1, so a track with corners A, B, C, D is stored as A,
                    ' B, C, D, A, which closes the outline.
                    fclsMain.AreaTable(fclsMain.numAreas).Point5_X = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconY_1)
                    fclsMain.AreaTable(fclsMain.numAreas).Point5_Y = Convert.ToSingle(fclsMain.tblTankerTrack(i).FalconX_1)
                    ' Incremento contatore Aree
                    fclsMain.numAreas += 1
                Next

                ' The flag is set only when at least one track was added, so with no tankers the
                ' check runs again on every load.
                fclsMain.TankerAdded = True
            End If
        End If

    End Sub

#End Region

#Region " Buttons "

    Private Sub btnClearLine1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLine1.Click
        ' "No Line" is always in each list because FillArea adds it, so this selection always
        ' succeeds.
        cboArea1.SelectedItem = "No Line"
    End Sub

    Private Sub btnClearLine2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLine2.Click
        cboArea2.SelectedItem = "No Line"
    End Sub

    Private Sub btnClearLine3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLine3.Click
        cboArea3.SelectedItem = "No Line"
    End Sub

    Private Sub btnClearLine4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLine4.Click
        cboArea4.SelectedItem = "No Line"
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SelectArea()
    End Sub

#End Region

    Private Sub SelectArea()
        Dim strArea1, strArea2, strArea3, strArea4 As String

        ' Get Area
        strArea1 = cboArea1.Text
        strArea2 = cboArea2.Text
        strArea3 = cboArea3.Text
        strArea4 = cboArea4.Text

        ' Replace the index of the AreaTable for the line with the index of the new area
        If strArea1 = "Random Line" Then
            fclsMain.intAreaRow1 = -1
        Else
            ' The search covers every theater and stops at the first row whose name matches. If no
            ' row matches, intAreaRow1 keeps its previous value.
            For i As Integer = 0 To fclsMain.numAreas - 1
                ' Names are compared after the same FixName call used when filling the lists, so
                ' the shown text and the searched text agree.
                If strArea1 = L.FixName(New String(fclsMain.AreaTable(i).name)) Then
                    fclsMain.intAreaRow1 = i
                    Exit For
                End If
            Next
        End If

        If strArea2 = "Random Line" Then
            fclsMain.intAreaRow2 = -1
        Else
            For i As Integer = 0 To fclsMain.numAreas - 1
                If strArea2 = L.FixName(New String(fclsMain.AreaTable(i).name)) Then
                    fclsMain.intAreaRow2 = i
                    Exit For
                End If
            Next
        End If

        If strArea3 = "Random Line" Then
            fclsMain.intAreaRow3 = -1
        Else
            For i As Integer = 0 To fclsMain.numAreas - 1
                If strArea3 = L.FixName(New String(fclsMain.AreaTable(i).name)) Then
                    fclsMain.intAreaRow3 = i
                    Exit For
                End If
            Next
        End If

        If strArea4 = "Random Line" Then
            fclsMain.intAreaRow4 = -1
        Else
            For i As Integer = 0 To fclsMain.numAreas - 1
                If strArea4 = L.FixName(New String(fclsMain.AreaTable(i).name)) Then
                    fclsMain.intAreaRow4 = i
                    Exit For
                End If
            Next
        End If

        ' Close dialog
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
