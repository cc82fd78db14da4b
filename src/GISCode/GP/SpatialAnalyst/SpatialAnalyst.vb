Imports GCDPluggin.GISCode.GP.WorkspaceManager
Imports GCDPluggin.GISCode.ErrorHandling.Exceptions

Namespace GISCode.GP.SpatialAnalyst
''' <summary>
''' Spatial Analyst tools run through the geoprocessor, in the manner of the Analysis module.
''' </summary>
Public Module SpatialAnalyst

    ''' <summary>
    ''' Evaluates a map algebra expression into outRaster on the given extent ("left bottom right
    ''' top") and cell size, which are set as the geoprocessing environment.
    ''' </summary>
    Public Sub Raster_Calculator(ByVal sExpression As String, ByVal sOutRaster As String, ByVal sExtent As String, ByVal fCellSize As Double)
        If String.IsNullOrEmpty(sExpression) Then
            Throw New Exception("Invalid or null expression")
        End If

        If String.IsNullOrEmpty(sOutRaster) Then
            Throw New Exception("Invalid or null output raster")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pCalc As New ESRI.ArcGIS.SpatialAnalystTools.RasterCalculator
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pCalc.expression = sExpression
        pCalc.output_raster = sOutRaster

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.SetEnvironmentValue("extent", sExtent)
        pGP.SetEnvironmentValue("cellSize", fCellSize)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pCalc, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("expression", sExpression)
            ex.Data.Add("output_raster", sOutRaster)
            ex.Data.Add("extent", sExtent)
            ex.Data.Add("cellSize", fCellSize.ToString)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

End Module
End Namespace
