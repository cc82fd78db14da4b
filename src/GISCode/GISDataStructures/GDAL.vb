Imports System.Runtime.InteropServices

Namespace GISCode.GISDataStructures
''' <summary>
''' The parts of GDAL's C API (Debian libgdal32) that the raster classes use.
''' </summary>
Friend Module GDAL

    Private Const GDALLibrary As String = "libgdal.so.32"

    Public Const GDAL_OF_RASTER As UInteger = &H2
    Public Const GDAL_OF_UPDATE As UInteger = &H1
    Public Const GDAL_OF_VERBOSE_ERROR As UInteger = &H40
    Public Const GF_Read As Integer = 0
    Public Const GF_Write As Integer = 1
    Public Const GDT_Float32 As Integer = 6
    Public Const GDT_Float64 As Integer = 7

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
    <DllImport(GDALLibrary)> Public Function GDALGetGeoTransform(ByVal hDS As IntPtr, <Out()> ByVal padfTransform As Double()) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetProjectionRef(ByVal hDS As IntPtr) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetRasterBand(ByVal hDS As IntPtr, ByVal nBandId As Integer) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function GDALGetRasterNoDataValue(ByVal hBand As IntPtr, ByRef pbSuccess As Integer) As Double
    End Function
    <DllImport(GDALLibrary)> Public Function GDALRasterIO(ByVal hBand As IntPtr, ByVal eRWFlag As Integer, ByVal nXOff As Integer, ByVal nYOff As Integer, ByVal nXSize As Integer, ByVal nYSize As Integer, <[In](), Out()> ByVal pData As Double(), ByVal nBufXSize As Integer, ByVal nBufYSize As Integer, ByVal eBufType As Integer, ByVal nPixelSpace As Integer, ByVal nLineSpace As Integer) As Integer
    End Function
    <DllImport(GDALLibrary)> Public Function CPLGetLastErrorMsg() As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Function OSRNewSpatialReference(ByVal pszWKT As String) As IntPtr
    End Function
    <DllImport(GDALLibrary)> Public Sub OSRDestroySpatialReference(ByVal hSRS As IntPtr)
    End Sub
    <DllImport(GDALLibrary)> Public Function OSRGetLinearUnits(ByVal hSRS As IntPtr, ByRef ppszName As IntPtr) As Double
    End Function

    Private m_bRegistered As Boolean

    ''' <summary>Opens a raster dataset; throws with GDAL's message when it cannot.</summary>
    Public Function Open(ByVal sPath As String, Optional ByVal bUpdate As Boolean = False, Optional ByVal sDriver As String = "") As IntPtr
        If Not m_bRegistered Then
            GDALAllRegister()
            m_bRegistered = True
        End If
        Dim drivers As String() = If(String.IsNullOrEmpty(sDriver), Nothing, New String() {sDriver, Nothing})
        Dim hDS As IntPtr = GDALOpenEx(sPath, GDAL_OF_RASTER Or GDAL_OF_VERBOSE_ERROR Or If(bUpdate, GDAL_OF_UPDATE, 0UI), drivers, IntPtr.Zero, IntPtr.Zero)
        If hDS = IntPtr.Zero Then
            Dim ex As New Exception("Unable to open the raster. " & LastError())
            ex.Data("Raster") = sPath
            Throw ex
        End If
        Return hDS
    End Function

    Public Function LastError() As String
        Return Marshal.PtrToStringAnsi(CPLGetLastErrorMsg())
    End Function

End Module
End Namespace
