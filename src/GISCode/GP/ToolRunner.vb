Imports GCDPluggin.GISCode.GP.WorkspaceManager
Imports GCDPluggin.GISCode.ErrorHandling.Exceptions

Namespace GISCode.GP
''' <summary>
''' Runs the tools of the Spatial Analyst and Data Management wrappers.
''' </summary>
Friend Module ToolRunner

    ''' <summary>
    ''' Runs a tool with the extent ("left bottom right top") and cell size as the environment when
    ''' they are given; on failure the tool's parameters and messages go with the exception.
    ''' </summary>
    Public Sub Run(ByVal pTool As ESRI.ArcGIS.Geoprocessor.GPTool, ByVal sExtent As String, ByVal fCellSize As Object)
        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        If sExtent IsNot Nothing Then pGP.SetEnvironmentValue("extent", sExtent)
        If fCellSize IsNot Nothing Then pGP.SetEnvironmentValue("cellSize", fCellSize)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pTool, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            For Each param As KeyValuePair(Of String, Object) In pTool.Parameters
                ex.Data(param.Key) = Convert.ToString(param.Value)
            Next
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

End Module
End Namespace
