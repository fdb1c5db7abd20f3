''' <summary>
''' Dialog that edits a mission name and package number. The caller sets both properties, and the
''' load handler copies them into the text boxes. OK copies the boxes back into the properties and
''' closes the dialog with an OK result only when both boxes are non-empty, so the properties change
''' only on that path.
''' </summary>
Public Class fclsPackageNr
#Region " Fields "
    Private m_MissionName As String
    Private m_Package As String
#End Region
#Region " Properties "
    Public Property MissionName() As String
        Get
            Return m_MissionName
        End Get
        Set(ByVal value As String)
            m_MissionName = value
        End Set
    End Property

    Public Property Package() As String
        Get
            Return m_Package
        End Get
        Set(ByVal value As String)
            m_Package = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The properties are read only here, so they must be set before the form is shown.
    ''' </summary>
    Private Sub fclsPackageNr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtMissionName.Text = m_MissionName
        Me.txtPackageNr.Text = m_Package
        Me.btnOK.Select()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only an exactly empty box is rejected; a box holding just spaces passes.
        If Me.txtMissionName.Text = "" Then
            MessageBox.Show("You have to enter a Mission Name", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtMissionName.Select()
            Exit Sub
        End If

        If Me.txtPackageNr.Text = "" Then
            MessageBox.Show("You have to enter a Package Number", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txtPackageNr.Select()
            Exit Sub
        End If
        ' Both fields are written together, and only after both checks pass.
        m_MissionName = txtMissionName.Text
        m_Package = txtPackageNr.Text
        CloseMe()
    End Sub

    Private Sub CloseMe()
        ' Setting DialogResult before closing makes ShowDialog return OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
