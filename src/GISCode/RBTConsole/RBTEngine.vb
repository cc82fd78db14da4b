Namespace GISCode.RBTConsole
''' <summary>
''' The settings and log of the console caller (the RBT) that the GIS code reads.
''' </summary>
Public Class RBTEngine

    ''' <summary>The console caller's configuration.</summary>
    Public Class Configuration
        Public Property ESRIProductCode() As ESRI.ArcGIS.ProductCode
        Public Property ChartWidth() As Integer = My.Settings.Chartwidth
        Public Property ChartHeight() As Integer = My.Settings.ChartHeight
        ''' <summary>The radius, in map units, of the point density kernel of FIS error rasters.</summary>
        Public Property ErrorRasterPointDensityKernel() As Double
    End Class

    Public Shared Property Config() As New Configuration

    ''' <summary>The XML log that progress messages are written to; none when Nothing.</summary>
    Public Shared Property Log() As Xml.XmlTextWriter

End Class
End Namespace
