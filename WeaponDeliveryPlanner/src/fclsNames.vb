''' <summary>
''' Lets the user pick names for four flight positions from a list read from Names.ini and hands the
''' choice back to fclsMain. On load, each combo box gets a blank first entry and then the same file
''' lines, so an index means the same name in all four lists. The indices saved in fclsMain are then
''' reselected. On OK, the chosen texts go into cntDataCard.strNames slots 1 to 4, and the indices
''' are saved so the next opening restores them.
''' </summary>
Public Class fclsNames
    Private fName As String = fclsMain.ProgramPath & "\Names.ini"
    Public Sub New()
        InitializeComponent()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)    '### stellt das automatische Zeichnen der Form auf das double-buffered painting system ein
    End Sub

    Private Sub fclsNames_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboLead.Items.Clear()
        cboWing1.Items.Clear()
        cboElement.Items.Clear()
        cboWing4.Items.Clear()
        ' Index 0 is the blank entry, which is also the fallback selection.
        cboLead.Items.Add("")
        cboWing1.Items.Add("")
        cboElement.Items.Add("")
        cboWing4.Items.Add("")
        If IO.File.Exists(fName) Then
            Dim sLine As String, sTest As String
            Dim oFile As New IO.FileStream(fName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim ois As New IO.StreamReader(oFile)
            Try
                Do While Not ois.EndOfStream
                    sLine = ois.ReadLine()
                    ' Mid returns an empty string for an empty line, so blank lines and lines
                    ' starting with "/" are both skipped.
                    sTest = Mid(sLine, 1, 1)
                    If Not sTest = "/" And Not sTest = "" Then
                        cboLead.Items.Add(sLine)
                        cboWing1.Items.Add(sLine)
                        cboElement.Items.Add(sLine)
                        cboWing4.Items.Add(sLine)
                    End If
                Loop
                oFile.Close()
            Catch ex As Exception
                MessageBox.Show("An error has occurred with reading the file! (Main) Error: " & ex.Message, "Open", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            oFile.Close()
        Else
            MsgBox("File does not exists! (Names)", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End If

        ' If a stored index is past the end of a list, for example because the file now has fewer
        ' names, the assignment throws and all four boxes are reset to the blank entry.
        Try
            cboLead.SelectedIndex = fclsMain.intLead
            cboWing1.SelectedIndex = fclsMain.intWing1
            cboElement.SelectedIndex = fclsMain.intElement
            cboWing4.SelectedIndex = fclsMain.intWing4
        Catch
            cboLead.SelectedIndex = 0
            cboWing1.SelectedIndex = 0
            cboElement.SelectedIndex = 0
            cboWing4.SelectedIndex = 0
        End Try
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        fclsMain.cntDataCard.strNames(1) = cboLead.Text
        fclsMain.cntDataCard.strNames(2) = cboWing1.Text
        fclsMain.cntDataCard.strNames(3) = cboElement.Text
        fclsMain.cntDataCard.strNames(4) = cboWing4.Text
        fclsMain.intLead = cboLead.SelectedIndex
        fclsMain.intWing1 = cboWing1.SelectedIndex
        fclsMain.intElement = cboElement.SelectedIndex
        fclsMain.intWing4 = cboWing4.SelectedIndex
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cboLead_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboLead.SelectedIndexChanged

    End Sub
End Class
