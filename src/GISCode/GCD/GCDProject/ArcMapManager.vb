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

    ''' <summary>Adds an error surface's raster to the map, named after the error surface.</summary>
    Public Sub AddErrSurface(ByVal errRow As ProjectDS.ErrorSurfaceRow)
        AddRaster(errRow.Source, errRow.DEMSurveyRow.Name & " - " & errRow.Name)
    End Sub

    ''' <summary>Adds a DoD raster to the map under the name given.</summary>
    Public Sub AddDoD(ByVal sPath As String, ByVal sName As String)
        AddRaster(sPath, sName)
    End Sub

    Private Sub AddRaster(ByVal sPath As String, ByVal sName As String)
        Dim pLayer As IRasterLayer = New RasterLayer
        pLayer.CreateFromFilePath(sPath)
        pLayer.Name = sName
        Dim pMxDoc As ESRI.ArcGIS.ArcMapUI.IMxDocument = m_pArcMap.Document
        pMxDoc.FocusMap.AddLayer(pLayer)
    End Sub

End Class
End Namespace
