''' <summary>
''' Edits the GCD settings (My.Settings). OK saves them; Cancel reloads the saved values.
''' </summary>
Public Class OptionsForm

    Private m_pArcMap As ESRI.ArcGIS.Framework.IApplication

    Public Sub New(ByVal pArcMap As ESRI.ArcGIS.Framework.IApplication)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_pArcMap = pArcMap
        grdSettings.SelectedObject = My.Settings
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.Save()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        My.Settings.Reload()
    End Sub

End Class
