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

    ''' <summary>The NoData value of the rasters that Create writes.</summary>
    Public Const NoDataValue As Double = Single.MinValue

    ''' <summary>
    ''' Writes a GeoTIFF on the grid of gTemplate from values given row by row from the top (NaN
    ''' for NoData), and returns it.
    ''' </summary>
    Public Shared Function Create(ByVal sFullPath As String, ByVal gTemplate As Raster, ByVal values As Double()) As RasterGDAL
        Dim cells As Double() = values.Select(Function(f) If(Double.IsNaN(f), NoDataValue, f)).ToArray()
        Dim hDS As IntPtr = GDAL.Create("GTiff", sFullPath, gTemplate.Columns, gTemplate.Rows, GDAL.GDT_Float32)
        Try
            gTemplate.CopyGridTo(hDS)
            Dim hBand As IntPtr = GDAL.GDALGetRasterBand(hDS, 1)
            GDAL.GDALSetRasterNoDataValue(hBand, NoDataValue)
            If GDAL.GDALRasterIO(hBand, GDAL.GF_Write, 0, 0, gTemplate.Columns, gTemplate.Rows, cells, gTemplate.Columns, gTemplate.Rows, GDAL.GDT_Float64, 0, 0) <> 0 Then
                Throw New Exception("Unable to write the raster " & sFullPath & ". " & GDAL.LastError())
            End If
        Finally
            GDAL.GDALClose(hDS)
        End Try
        Return New RasterGDAL(sFullPath, -1, "")
    End Function

    ''' <summary>
    ''' For each cell of this raster's grid, row by row from the top: 1 + the index in lValues of
    ''' the text that sField holds in the polygon covering the cell's centre, or 0 where no polygon
    ''' with one of those values covers it.
    ''' </summary>
    Public Function RasterizePolygons(ByVal sPolygons As String, ByVal sField As String, ByVal lValues As List(Of String)) As Integer()
        Dim lGeometries As New List(Of IntPtr)
        Dim lBurns As New List(Of Double)
        Dim hMem As IntPtr = GDAL.Create("MEM", "", Columns, Rows, GDAL.GDT_Float64)
        Dim hVector As IntPtr = IntPtr.Zero
        Try
            CopyGridTo(hMem)
            hVector = GDAL.Open(sPolygons, False, "", GDAL.GDAL_OF_VECTOR)
            Dim hLayer As IntPtr = GDAL.GDALDatasetGetLayer(hVector, 0)
            Dim nField As Integer = GDAL.OGR_FD_GetFieldIndex(GDAL.OGR_L_GetLayerDefn(hLayer), sField)
            If nField < 0 Then
                Dim ex As New Exception("The polygons have no such field.")
                ex.Data("Polygons") = sPolygons
                ex.Data("Field") = sField
                Throw ex
            End If
            Dim hFeature As IntPtr = GDAL.OGR_L_GetNextFeature(hLayer)
            Do Until hFeature = IntPtr.Zero
                Dim nValue As Integer = -1
                If GDAL.OGR_F_IsFieldSetAndNotNull(hFeature, nField) <> 0 Then
                    nValue = lValues.IndexOf(Runtime.InteropServices.Marshal.PtrToStringAnsi(GDAL.OGR_F_GetFieldAsString(hFeature, nField)))
                End If
                Dim hGeometry As IntPtr = GDAL.OGR_F_GetGeometryRef(hFeature)
                If nValue >= 0 AndAlso hGeometry <> IntPtr.Zero Then
                    lGeometries.Add(GDAL.OGR_G_Clone(hGeometry))
                    lBurns.Add(nValue + 1)
                End If
                GDAL.OGR_F_Destroy(hFeature)
                hFeature = GDAL.OGR_L_GetNextFeature(hLayer)
            Loop

            Dim cells(Rows * Columns - 1) As Double
            If lGeometries.Count > 0 AndAlso GDAL.GDALRasterizeGeometries(hMem, 1, New Integer() {1}, lGeometries.Count, lGeometries.ToArray(), IntPtr.Zero, IntPtr.Zero, lBurns.ToArray(), IntPtr.Zero, IntPtr.Zero, IntPtr.Zero) <> 0 Then
                Throw New Exception("Unable to rasterize the polygons " & sPolygons & ". " & GDAL.LastError())
            End If
            GDAL.GDALRasterIO(GDAL.GDALGetRasterBand(hMem, 1), GDAL.GF_Read, 0, 0, Columns, Rows, cells, Columns, Rows, GDAL.GDT_Float64, 0, 0)
            Return cells.Select(Function(f) CInt(f)).ToArray()
        Finally
            lGeometries.ForEach(AddressOf GDAL.OGR_G_DestroyGeometry)
            If hVector <> IntPtr.Zero Then GDAL.GDALClose(hVector)
            GDAL.GDALClose(hMem)
        End Try
    End Function

End Class
End Namespace
