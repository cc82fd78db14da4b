Imports GCDPluggin.GISCode.GCD.GCDProject

''' <summary>
''' Creates a new GCD project: OK writes &lt;folder&gt;\&lt;name&gt;.gcd and makes it the current project.
''' </summary>
Public Class CreateNewProjectForm

    Private m_pArcMap As ESRI.ArcGIS.Framework.IApplication

    Public Sub New(ByVal pArcMap As ESRI.ArcGIS.Framework.IApplication)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_pArcMap = pArcMap
        txtDirectory.Text = My.Settings.LastUsedProjectFolder
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using dlg As New FolderBrowserDialog
            ' The browser opens at the typed folder; Cancel leaves the text as it was.
            dlg.SelectedPath = txtDirectory.Text
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtDirectory.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Checks run in order and stop at the first failure: empty name, then an empty or
        ' nonexistent folder, then an existing <name>.gcd file. With name "Site1" in a folder that
        ' already holds Site1.gcd, the third message shows and the dialog stays open.
        If String.IsNullOrEmpty(txtName.Text) Then
            MsgBox("Please provide a name for the project.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf String.IsNullOrEmpty(txtDirectory.Text) OrElse Not IO.Directory.Exists(txtDirectory.Text) Then
            MsgBox("Please choose an existing folder for the project.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        ElseIf IO.File.Exists(IO.Path.Combine(txtDirectory.Text, txtName.Text & ".gcd")) Then
            MsgBox("A project with this name already exists in this folder. Please choose another name.", MsgBoxStyle.Information, My.Resources.ApplicationNameLong)
        Else
            Try
                My.Settings.LastUsedProjectFolder = txtDirectory.Text
                ProjectManager.CreateProject(IO.Path.Combine(txtDirectory.Text, txtName.Text & ".gcd"), txtName.Text, txtDescription.Text, txtDirectory.Text)
                ' This closes the modal form with OK. On an exception it stays unset, so the form
                ' stays open for another try.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                MsgBox("The project could not be created: " & ex.Message, MsgBoxStyle.Exclamation, My.Resources.ApplicationNameLong)
            End Try
        End If
    End Sub

End Class
