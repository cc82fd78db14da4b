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

    ''' <summary>Writes the hillshade of a DEM.</summary>
    Public Sub Hillshade(ByVal sDEM As String, ByVal sOutRaster As String)
        If String.IsNullOrEmpty(sDEM) Then
            Throw New Exception("Invalid or null DEM")
        End If

        If String.IsNullOrEmpty(sOutRaster) Then
            Throw New Exception("Invalid or null output raster")
        End If

        Dim pHillshade As New ESRI.ArcGIS.SpatialAnalystTools.Hillshade
        pHillshade.in_raster = sDEM
        pHillshade.out_raster = sOutRaster
        ToolRunner.Run(pHillshade, Nothing, Nothing)
    End Sub

    ''' <summary>Writes the slope of a DEM, in "DEGREE" or "PERCENT_RISE".</summary>
    Public Sub Slope(ByVal gDEM As GISDataStructures.Raster, ByVal sOutRaster As String, ByVal sMeasurement As String)
        If Not TypeOf gDEM Is GISDataStructures.Raster Then
            Throw New Exception("Invalid or null DEM")
        End If

        If String.IsNullOrEmpty(sOutRaster) Then
            Throw New Exception("Invalid or null output raster")
        End If

        If String.IsNullOrEmpty(sMeasurement) Then
            Throw New Exception("Invalid or null output measurement")
        End If

        Dim pSlope As New ESRI.ArcGIS.SpatialAnalystTools.Slope
        pSlope.in_raster = gDEM.FullPath
        pSlope.out_raster = sOutRaster
        pSlope.output_measurement = sMeasurement
        ToolRunner.Run(pSlope, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Writes the density of the points on the grid of the DEM, with a neighbourhood such as
    ''' "Circle 1 Map" and an area unit such as "SQUARE_METERS"; populationField "NONE" counts points.
    ''' </summary>
    Public Sub PointDensity(ByVal gPoints As GISDataStructures.VectorDataSource, ByVal gDEM As GISDataStructures.Raster, ByVal sOutRaster As String, ByVal sNeighborhood As String, ByVal sAreaUnits As String, ByVal sPopulationField As String)
        If Not TypeOf gPoints Is GISDataStructures.VectorDataSource Then
            Throw New Exception("Invalid or null point features")
        End If

        If Not TypeOf gDEM Is GISDataStructures.Raster Then
            Throw New Exception("Invalid or null DEM")
        End If

        If String.IsNullOrEmpty(sOutRaster) Then
            Throw New Exception("Invalid or null output raster")
        End If

        Dim pDensity As New ESRI.ArcGIS.SpatialAnalystTools.PointDensity
        pDensity.in_point_features = gPoints.FullPath
        pDensity.population_field = sPopulationField
        pDensity.out_raster = sOutRaster
        pDensity.cell_size = gDEM.CellSize
        pDensity.neighborhood = sNeighborhood
        pDensity.area_unit_scale_factor = sAreaUnits
        ToolRunner.Run(pDensity, gDEM.Left & " " & gDEM.Bottom & " " & gDEM.Right & " " & gDEM.Top, gDEM.CellSize)
    End Sub

End Module
End Namespace
