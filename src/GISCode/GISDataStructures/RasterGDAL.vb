Namespace GISCode.GISDataStructures
''' <summary>
''' A raster read through GDAL whose grid is compared at a given precision.
''' </summary>
Public Class RasterGDAL
    Inherits Raster

    Private m_nPrecision As Integer

    ''' <param name="nPrecision">Decimal places at which cell size and extent are compared and shown; negative for all of them.</param>
    ''' <param name="sDriver">GDAL driver to open the file with; empty to let GDAL choose.</param>
    Public Sub New(ByVal sFullPath As String, ByVal nPrecision As Integer, ByVal sDriver As String)
        MyBase.New(sFullPath, sDriver)
        m_nPrecision = nPrecision
    End Sub

    ''' <summary>
    ''' True when the other raster has the same cell size and extent, so their cells coincide.
    ''' </summary>
    Public Function IsConcurrent(ByVal gOther As Raster) As Boolean
        Dim f1(4), f2(4) As Double
        Me.GetRasterProperties(f1(0), f1(1), f1(2), f1(3), f1(4), m_nPrecision)
        gOther.GetRasterProperties(f2(0), f2(1), f2(2), f2(3), f2(4), m_nPrecision)
        Return f1.SequenceEqual(f2)
    End Function

    ''' <summary>The extent as "left bottom right top", the form the geoprocessing extent takes.</summary>
    Public ReadOnly Property ExtentAsString() As String
        Get
            Dim fCellSize, fLeft, fBottom, fRight, fTop As Double
            GetRasterProperties(fCellSize, fLeft, fBottom, fRight, fTop, m_nPrecision)
            Return fLeft & " " & fBottom & " " & fRight & " " & fTop
        End Get
    End Property

End Class
End Namespace
