Imports System.Runtime.InteropServices

Namespace GISCode.GISDataStructures
''' <summary>
''' The parts of GDAL's C API (Debian libgdal32) that the raster classes use.
''' </summary>
Friend Module GDAL

    ''' <summary>
    ''' The shared library that every DllImport in this module binds to; the runtime loads it when
    ''' the first of these functions is called, not when the module is referenced.
    ''' </summary>
    Private Const GDALLibrary As String = "libgdal.so.32"

    ''' <summary>
    ''' These open flags are ORed together in Open: the kind of dataset (raster or vector), update
    ''' access, and verbose error, so that a failed open leaves a message for LastError to read.
    ''' </summary>
    Public Const GDAL_OF_RASTER As UInteger = &H2
    Public Const GDAL_OF_VECTOR As UInteger = &H4
    Public Const GDAL_OF_UPDATE As UInteger = &H1
    Public Const GDAL_OF_VERBOSE_ERROR As UInteger = &H40
    ''' <summary>
    ''' GF_Read and GF_Write set the direction of GDALRasterIO. Every buffer the raster classes pass
    ''' is GDT_Float64, while GDT_Float32 is the storage type of the GeoTIFFs that RasterGDAL.Create
    ''' writes.
    ''' </summary>
    Public Const GF_Read As Integer = 0
    Public Const GF_Write As Integer = 1
    Public Const GDT_Float32 As Integer = 6
    Public Const GDT_Float64 As Integer = 7

    ''' <summary>
    ''' Handles are passed as IntPtr and C strings as String. Returned char pointers stay IntPtr and
    ''' are read with Marshal.PtrToStringAnsi, because GDAL owns that memory and the marshaller must
    ''' not free it.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Sub GDALAllRegister()
    End Sub
    <DllImport(GDALLibrary)> Public Function GDALOpenEx(ByVal pszFilename As String, ByVal nOpenFlags As UInteger, ByVal papszAllowedDrivers As String(), ByVal papszOpenOptions As IntPtr, ByVal papszSiblingFiles As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Sub GDALClose(ByVal hDS As IntPtr)
    End Sub
    <DllImport(GDALLibrary)> Public Function GDALGetRasterXSize(ByVal hDS As IntPtr) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetRasterYSize(ByVal hDS As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' The array must hold six elements for GDAL to fill through &lt;Out()&gt;.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function GDALGetGeoTransform(ByVal hDS As IntPtr, <Out()> ByVal padfTransform As Double()) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetProjectionRef(ByVal hDS As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetRasterBand(ByVal hDS As IntPtr, ByVal nBandId As Integer) As IntPtr
    End Function
    ''' <summary>
    ''' pbSuccess comes back non-zero only when the band has a NoData value; otherwise the returned
    ''' double carries no meaning, which is why Raster keeps both.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function GDALGetRasterNoDataValue(ByVal hBand As IntPtr, ByRef pbSuccess As Integer) As Double
    End Function
    ''' <summary>
    ''' pData is marshalled both In and Out, so one declaration serves reads (GF_Read fills it) and
    ''' writes (GF_Write sends it). A pixel and line spacing of 0 means packed rows of the buffer
    ''' type. A return of 0 is success.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function GDALRasterIO(ByVal hBand As IntPtr, ByVal eRWFlag As Integer, ByVal nXOff As Integer, ByVal nYOff As Integer, ByVal nXSize As Integer, ByVal nYSize As Integer, <[In](), Out()> ByVal pData As Double(), ByVal nBufXSize As Integer, ByVal nBufYSize As Integer, ByVal eBufType As Integer, ByVal nPixelSpace As Integer, ByVal nLineSpace As Integer) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetDriverByName(ByVal pszName As String) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function GDALCreate(ByVal hDriver As IntPtr, ByVal pszFilename As String, ByVal nXSize As Integer, ByVal nYSize As Integer, ByVal nBands As Integer, ByVal eType As Integer, ByVal papszOptions As String()) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function GDALSetGeoTransform(ByVal hDS As IntPtr, ByVal padfTransform As Double()) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALSetProjection(ByVal hDS As IntPtr, ByVal pszProjection As String) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALSetRasterNoDataValue(ByVal hBand As IntPtr, ByVal dfValue As Double) As Integer
    End Function
    ''' <summary>
    ''' Geometries and burn values are parallel arrays, one burn value per geometry for the single
    ''' band listed. With no transformer, GDAL maps the geometries through the dataset's own
    ''' geotransform.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function GDALRasterizeGeometries(ByVal hDS As IntPtr, ByVal nBandCount As Integer, ByVal panBandList As Integer(), ByVal nGeomCount As Integer, ByVal pahGeometries As IntPtr(), ByVal pfnTransformer As IntPtr, ByVal pTransformArg As IntPtr, ByVal padfGeomBurnValue As Double(), ByVal papszOptions As IntPtr, ByVal pfnProgress As IntPtr, ByVal pProgressArg As IntPtr) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALDatasetGetLayer(ByVal hDS As IntPtr, ByVal iLayer As Integer) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function OGR_L_GetLayerDefn(ByVal hLayer As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function OGR_FD_GetFieldIndex(ByVal hDefn As IntPtr, ByVal pszFieldName As String) As Integer
    End Function
    ''' <summary>
    ''' The caller owns each returned feature and must free it with OGR_F_Destroy. A zero handle
    ''' means the layer has no more features.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function OGR_L_GetNextFeature(ByVal hLayer As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function OGR_F_IsFieldSetAndNotNull(ByVal hFeat As IntPtr, ByVal iField As Integer) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function OGR_F_GetFieldAsString(ByVal hFeat As IntPtr, ByVal iField As Integer) As IntPtr
    End Function
    ''' <summary>
    ''' The geometry belongs to its feature, so it must be cloned before the feature is destroyed.
    ''' Clones are freed with OGR_G_DestroyGeometry.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function OGR_F_GetGeometryRef(ByVal hFeat As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function OGR_G_Clone(ByVal hGeom As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Sub OGR_G_DestroyGeometry(ByVal hGeom As IntPtr)
    End Sub
    <DllImport(GDALLibrary)> Public Sub OGR_F_Destroy(ByVal hFeat As IntPtr)
    End Sub
    <DllImport(GDALLibrary)> Public Function CPLGetLastErrorMsg() As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function OSRNewSpatialReference(ByVal pszWKT As String) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Sub OSRDestroySpatialReference(ByVal hSRS As IntPtr)
    End Sub
    ''' <summary>
    ''' Returns the factor that converts the spatial reference's linear unit to metres. ppszName
    ''' receives a pointer to the unit name, which the spatial reference owns.
    ''' </summary>
    <DllImport(GDALLibrary)> Public Function OSRGetLinearUnits(ByVal hSRS As IntPtr, ByRef ppszName As IntPtr) As Double
    End Function

    ''' <summary>
    ''' This is module-wide state. It makes GDALAllRegister run once, before the first Open or
    ''' Create, and lets later calls skip it.
    ''' </summary>
    Private m_bRegistered As Boolean

    ''' <summary>Opens a raster (or, with GDAL_OF_VECTOR, a vector) dataset; throws with GDAL's message when it cannot.</summary>
    Public Function Open(ByVal sPath As String, Optional ByVal bUpdate As Boolean = False, Optional ByVal sDriver As String = "", Optional ByVal nKind As UInteger = GDAL_OF_RASTER) As IntPtr
        Register()
        ' The allowed-driver list is a null-terminated array, hence the trailing Nothing; for
        ' example, "GTiff" becomes {"GTiff", Nothing}. Passing Nothing for the whole list lets
        ' GDAL try every registered driver.
        Dim drivers As String() = If(String.IsNullOrEmpty(sDriver), Nothing, New String() {sDriver, Nothing})
        ' For example, a read-only raster gets &H2 Or &H40 = &H42, a raster opened for update gets
        ' &H43, and the vector open in RasterizePolygons gets &H44.
        Dim hDS As IntPtr = GDALOpenEx(sPath, nKind Or GDAL_OF_VERBOSE_ERROR Or If(bUpdate, GDAL_OF_UPDATE, 0UI), drivers, IntPtr.Zero, IntPtr.Zero)
        ' A zero handle is the only failure signal. GDAL's message goes into the text, and the
        ' path goes into ex.Data for whoever reports the error.
        If hDS = IntPtr.Zero Then
            Dim ex As New Exception("Unable to open the dataset. " & LastError())
            ex.Data("Dataset") = sPath
            Throw ex
        End If
        Return hDS
    End Function

    ''' <summary>Creates a one band dataset with a driver (GTiff for a file, MEM in memory).</summary>
    Public Function Create(ByVal sDriver As String, ByVal sPath As String, ByVal nColumns As Integer, ByVal nRows As Integer, ByVal eType As Integer) As IntPtr
        Register()
        ' The caller owns the returned handle and closes it with GDALClose; every shown caller
        ' does so in a Finally block.
        Dim hDS As IntPtr = GDALCreate(GDALGetDriverByName(sDriver), sPath, nColumns, nRows, 1, eType, Nothing)
        If hDS = IntPtr.Zero Then
            Dim ex As New Exception("Unable to create the raster. " & LastError())
            ex.Data("Raster") = sPath
            Throw ex
        End If
        Return hDS
    End Function

    Private Sub Register()
        If Not m_bRegistered Then
            GDALAllRegister()
            m_bRegistered = True
        End If
    End Sub

    Public Function LastError() As String
        Return Marshal.PtrToStringAnsi(CPLGetLastErrorMsg())
    End Function

End Module
End Namespace
