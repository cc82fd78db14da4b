''' <summary>
''' Shows the application's name and the version of this assembly.
''' </summary>
Public Class AboutForm

    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Resources.ApplicationNameLong
        lblName.Text = My.Resources.ApplicationNameLong
        lblVersion.Text = "Version " & Me.GetType().Assembly.GetName().Version.ToString()
    End Sub

End Class
