Imports ESRI.ArcGIS.Carto

Namespace GISCode.GCD.GCDProject
''' <summary>
''' Adds the project's rasters to ArcMap's map.
''' </summary>
Public Class ArcMapManager

    Private m_pArcMap As ESRI.ArcGIS.Framework.IApplication

    Public Sub New(ByVal pArcMap As ESRI.ArcGIS.Framework.IApplication)
        m_pArcMap = pArcMap
    End Sub

    ''' <summary>Adds a DEM survey's raster to the map, named after the survey.</summary>
    Public Sub AddDEMSurvey(ByVal demRow As ProjectDS.DEMSurveyRow)
        AddRaster(demRow.Source, demRow.Name)
    End Sub

    ''' <summary>Adds an error surface's raster to the map, named after the error surface.</summary>
    Public Sub AddErrSurface(ByVal errRow As ProjectDS.ErrorSurfaceRow)
        AddRaster(errRow.Source, errRow.DEMSurveyRow.Name & " - " & errRow.Name)
    End Sub

    ''' <summary>Adds a DoD raster to the map under the name given.</summary>
    Public Sub AddDoD(ByVal sPath As String, ByVal sName As String)
        AddRaster(sPath, sName)
    End Sub

    ''' <summary>A raster already in the map is added again only when AddMapLayersIfAlreadyPresent is on.</summary>
    Private Sub AddRaster(ByVal sPath As String, ByVal sName As String)
        Dim pMxDoc As ESRI.ArcGIS.ArcMapUI.IMxDocument = m_pArcMap.Document
        Dim pMap As IMap = pMxDoc.FocusMap
        If Not My.Settings.AddMapLayersIfAlreadyPresent Then
            For i As Integer = 0 To pMap.LayerCount - 1
                If TypeOf pMap.Layer(i) Is IRasterLayer AndAlso String.Equals(CType(pMap.Layer(i), IRasterLayer).FilePath, sPath, StringComparison.OrdinalIgnoreCase) Then Return
            Next
        End If
        Dim pLayer As IRasterLayer = New RasterLayer
        pLayer.CreateFromFilePath(sPath)
        pLayer.Name = sName
        pMap.AddLayer(pLayer)
    End Sub

End Class
End Namespace
