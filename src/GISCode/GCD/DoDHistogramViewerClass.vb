Imports GCDPluggin.GISCode.GISDataStructures

Namespace GISCode.GCD
''' <summary>
''' Charts of the elevation change distribution of a change detection.
''' </summary>
Public Class DoDHistogramViewerClass

    ''' <summary>
    ''' Writes the area and the volume histograms as PNG charts: raw change in grey, thresholded
    ''' erosion in red and deposition in blue, by elevation change.
    ''' </summary>
    Public Sub ExportCharts(ByVal stats As StatsDataClass, ByVal eUnits As ESRI.ArcGIS.esriSystem.esriUnits, ByVal sAreaChart As String, ByVal sVolumeChart As String, ByVal nWidth As Integer, ByVal nHeight As Integer)
        ExportChart(stats, 1, "Area", GISDataSourceSharedMethods.GetLinearUnitsAsString(eUnits, True, 2), eUnits, sAreaChart, nWidth, nHeight)
        ExportChart(stats, 3, "Volume", GISDataSourceSharedMethods.GetLinearUnitsAsString(eUnits, True, 3), eUnits, sVolumeChart, nWidth, nHeight)
    End Sub

    ''' <param name="nColumn">The histogram column of erosion (1 for area, 3 for volume); deposition is the next.</param>
    Private Sub ExportChart(ByVal stats As StatsDataClass, ByVal nColumn As Integer, ByVal sQuantity As String, ByVal sUnits As String, ByVal eUnits As ESRI.ArcGIS.esriSystem.esriUnits, ByVal sPath As String, ByVal nWidth As Integer, ByVal nHeight As Integer)
        Dim pane As New ZedGraph.GraphPane(New RectangleF(0, 0, nWidth, nHeight), sQuantity & " of Elevation Change", _
            "Elevation Change (" & GISDataSourceSharedMethods.GetLinearUnitsAsString(eUnits, True, 1) & ")", sQuantity & " (" & sUnits & ")")
        Dim change As Double() = stats.RawHistogram.Select(Function(bin) bin(0)).ToArray()
        ' Overlaid bars are drawn with the first curve in front.
        pane.AddBar("Thresholded Erosion", change, stats.ThresholdedHistogram.Select(Function(bin) bin(nColumn)).ToArray(), Color.Red)
        pane.AddBar("Thresholded Deposition", change, stats.ThresholdedHistogram.Select(Function(bin) bin(nColumn + 1)).ToArray(), Color.Blue)
        pane.AddBar("Raw", change, stats.RawHistogram.Select(Function(bin) bin(nColumn) + bin(nColumn + 1)).ToArray(), Color.LightGray)
        pane.BarSettings.Type = ZedGraph.BarType.Overlay
        pane.AxisChange()
        Using chart As Bitmap = pane.GetImage(nWidth, nHeight, 96.0F)
            chart.Save(sPath, Imaging.ImageFormat.Png)
        End Using
    End Sub

End Class
End Namespace
