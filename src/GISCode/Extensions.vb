Imports ESRI.ArcGIS.esriSystem

Namespace GISCode
''' <summary>
''' The ArcGIS extensions that GCD needs, and their licence state.
''' </summary>
Public Module Extensions

    Public Enum ESRI_Extensions
        SpatialAnalyst
    End Enum

    ''' <summary>
    ''' The state of an extension; with bTurnOn, an extension that is licensed but turned off is
    ''' turned on first.
    ''' </summary>
    Public Function ObtainExtension(ByVal eExtension As ESRI_Extensions, ByVal bTurnOn As Boolean) As esriExtensionState
        Dim sName As String = "Spatial Analyst" ' the name of ESRI_Extensions.SpatialAnalyst, the only one
        Dim pConfig As IExtensionConfig = TryCast(New ExtensionManager().FindExtension(sName), IExtensionConfig)
        If pConfig Is Nothing Then Return esriExtensionState.esriESUnavailable
        If bTurnOn AndAlso pConfig.State = esriExtensionState.esriESDisabled Then pConfig.State = esriExtensionState.esriESEnabled
        Return pConfig.State
    End Function

End Module
End Namespace
