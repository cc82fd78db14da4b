Namespace GISCode.GISDataStructures
''' <summary>
''' A raster dataset on disk, read through GDAL: its path, grid (cell size, extent, rows and
''' columns), NoData value and linear units.
''' </summary>
Public Class Raster

    ''' <summary>
    ''' GetNewSafeName appends ".tif" whichever member is passed.
    ''' </summary>
    Public Enum RasterTypes
        TIFF
    End Enum

    ''' <summary>
    ''' These fields are read once in New from the dataset, so the object describes the file as it
    ''' was when it was constructed.
    ''' </summary>
    Private m_sFullPath As String
    Protected m_fCellSize As Double
    Protected m_fLeft As Double
    Protected m_fTop As Double
    Protected m_nRows As Integer
    Protected m_nColumns As Integer
    Protected m_fNoData As Double
    Protected m_bHasNoData As Boolean
    Protected m_eLinearUnits As ESRI.ArcGIS.esriSystem.esriUnits
    Private m_sProjection As String

    Public Sub New(ByVal sFullPath As String, Optional ByVal sDriver As String = "")
        m_sFullPath = sFullPath
        ' The dataset stays open only while the grid is read, and Finally always closes it.
        ' GetValueAtPoint and ReadValues reopen the file by path on each call.
        Dim hDS As IntPtr = GDAL.Open(sFullPath, False, sDriver)
        Try
            ' The geotransform order is: 0 left edge, 1 cell width, 2 and 4 rotation, 3 top edge,
            ' 5 cell height. Only the width is kept, so square, unrotated cells are assumed by
            ' Right, Bottom and CopyGridTo.
            Dim transform(5) As Double
            GDAL.GDALGetGeoTransform(hDS, transform)
            m_fLeft = transform(0)
            m_fTop = transform(3)
            m_fCellSize = transform(1)
            m_nColumns = GDAL.GDALGetRasterXSize(hDS)
            m_nRows = GDAL.GDALGetRasterYSize(hDS)
            Dim nSuccess As Integer
            ' Band 1 is the only band this class reads.
            m_fNoData = GDAL.GDALGetRasterNoDataValue(GDAL.GDALGetRasterBand(hDS, 1), nSuccess)
            m_bHasNoData = (nSuccess <> 0)
            ' The WKT is kept so that CopyGridTo can give new rasters the same coordinate system;
            ' GetLinearUnits returns unknown units when it is empty.
            m_sProjection = Runtime.InteropServices.Marshal.PtrToStringAnsi(GDAL.GDALGetProjectionRef(hDS))
            m_eLinearUnits = GetLinearUnits(m_sProjection)
        Finally
            GDAL.GDALClose(hDS)
        End Try
    End Sub

    Private Shared Function GetLinearUnits(ByVal sWKT As String) As ESRI.ArcGIS.esriSystem.esriUnits
        If String.IsNullOrEmpty(sWKT) Then Return ESRI.ArcGIS.esriSystem.esriUnits.esriUnknownUnits
        Dim hSRS As IntPtr = GDAL.OSRNewSpatialReference(sWKT)
        Try
            Dim pName As IntPtr
            Dim fToMeters As Double = GDAL.OSRGetLinearUnits(hSRS, pName)
            ' A factor of 1 gives metres. A factor within 0.0001 of 0.3048 gives feet, which also
            ' takes in the US survey foot (0.3048006). Any other factor is unknown.
            If Math.Abs(fToMeters - 1) < 0.000001 Then Return ESRI.ArcGIS.esriSystem.esriUnits.esriMeters
            If Math.Abs(fToMeters - 0.3048) < 0.0001 Then Return ESRI.ArcGIS.esriSystem.esriUnits.esriFeet
            Return ESRI.ArcGIS.esriSystem.esriUnits.esriUnknownUnits
        Finally
            GDAL.OSRDestroySpatialReference(hSRS)
        End Try
    End Function

#Region "Properties"
    Public ReadOnly Property FullPath() As String
        Get
            Return m_sFullPath
        End Get
    End Property

    Public ReadOnly Property CellSize() As Double
        Get
            Return m_fCellSize
        End Get
    End Property

    Public ReadOnly Property Left() As Double
        Get
            Return m_fLeft
        End Get
    End Property

    Public ReadOnly Property Top() As Double
        Get
            Return m_fTop
        End Get
    End Property

    ''' <summary>
    ''' The right edge is Left + Columns × CellSize; for example, 1000 + 200 × 0.5 = 1100.
    ''' </summary>
    Public ReadOnly Property Right() As Double
        Get
            Return m_fLeft + m_nColumns * m_fCellSize
        End Get
    End Property

    ''' <summary>
    ''' Rows run downward from Top, so the bottom edge is Top − Rows × CellSize; for example, 5000 −
    ''' 100 × 0.5 = 4950.
    ''' </summary>
    Public ReadOnly Property Bottom() As Double
        Get
            Return m_fTop - m_nRows * m_fCellSize
        End Get
    End Property

    Public ReadOnly Property Rows() As Integer
        Get
            Return m_nRows
        End Get
    End Property

    Public ReadOnly Property Columns() As Integer
        Get
            Return m_nColumns
        End Get
    End Property

    ''' <summary>The NoData value; HasNoData tells whether the raster has one.</summary>
    Public ReadOnly Property NoData() As Double
        Get
            Return m_fNoData
        End Get
    End Property

    Public ReadOnly Property HasNoData() As Boolean
        Get
            Return m_bHasNoData
        End Get
    End Property

    Public ReadOnly Property LinearUnits() As ESRI.ArcGIS.esriSystem.esriUnits
        Get
            Return m_eLinearUnits
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The cell size and extent, rounded to nPrecision decimal places (not rounded when negative).
    ''' </summary>
    Public Sub GetRasterProperties(ByRef fCellSize As Double, ByRef fLeft As Double, ByRef fBottom As Double, ByRef fRight As Double, ByRef fTop As Double, ByVal nPrecision As Integer)
        ' Each value is rounded on its own, so with nPrecision 2 a cell size of 0.49999 is
        ' returned as 0.5.
        fCellSize = Round(CellSize, nPrecision)
        fLeft = Round(Left, nPrecision)
        fBottom = Round(Bottom, nPrecision)
        fRight = Round(Right, nPrecision)
        fTop = Round(Top, nPrecision)
    End Sub

    Protected Shared Function Round(ByVal fValue As Double, ByVal nPrecision As Integer) As Double
        ' A negative precision skips rounding, since Math.Round rejects negative digit counts.
        ' Math.Round also rounds midpoints to even by default.
        Return If(nPrecision < 0, fValue, Math.Round(fValue, nPrecision))
    End Function

    ''' <summary>
    ''' The value of the cell under a point. False when the point is off the raster or the cell is NoData.
    ''' </summary>
    Public Function GetValueAtPoint(ByVal pPoint As ESRI.ArcGIS.Geometry.IPoint, ByRef fValue As Double) As Boolean
        ' Floor rather than truncation sends points just left of or above the raster to −1, where
        ' they are rejected. With Left 1000 and cell size 0.5, X 1000.7 gives column 1 and X 999.9
        ' gives −1. A point exactly on the right or bottom edge lands one past the last cell.
        Dim nCol As Integer = CInt(Math.Floor((pPoint.X - Left) / CellSize))
        Dim nRow As Integer = CInt(Math.Floor((Top - pPoint.Y) / CellSize))
        If nCol < 0 OrElse nRow < 0 OrElse nCol >= Columns OrElse nRow >= Rows Then Return False

        Dim hDS As IntPtr = GDAL.Open(FullPath)
        Try
            Dim cell(0) As Double
            ' This reads a 1×1 window at the cell into a one-element Float64 buffer.
            GDAL.GDALRasterIO(GDAL.GDALGetRasterBand(hDS, 1), GDAL.GF_Read, nCol, nRow, 1, 1, cell, 1, 1, GDAL.GDT_Float64, 0, 0)
            ' Exact equality works here because both sides are doubles read from the same band.
            If HasNoData AndAlso cell(0) = NoData Then Return False
            fValue = cell(0)
            Return True
        Finally
            GDAL.GDALClose(hDS)
        End Try
    End Function

    ''' <summary>
    ''' The cell values, row by row from the top; NoData cells are NaN.
    ''' </summary>
    Public Function ReadValues() As Double()
        ' The buffer is row-major from the top, so cell (r, c) sits at r × Columns + c.
        Dim values(m_nRows * m_nColumns - 1) As Double
        Dim hDS As IntPtr = GDAL.Open(FullPath)
        Try
            If GDAL.GDALRasterIO(GDAL.GDALGetRasterBand(hDS, 1), GDAL.GF_Read, 0, 0, m_nColumns, m_nRows, values, m_nColumns, m_nRows, GDAL.GDT_Float64, 0, 0) <> 0 Then
                Throw New Exception("Unable to read the raster " & FullPath & ". " & GDAL.LastError())
            End If
        Finally
            GDAL.GDALClose(hDS)
        End Try
        ' NoData cells become NaN so that callers such as VolumetricError can skip them with
        ' Double.IsNaN.
        If m_bHasNoData Then
            For i As Integer = 0 To values.Length - 1
                If values(i) = m_fNoData Then values(i) = Double.NaN
            Next
        End If
        Return values
    End Function

    ''' <summary>Gives a new dataset this raster's grid and coordinate system.</summary>
    Friend Sub CopyGridTo(ByVal hDS As IntPtr)
        ' The six-element geotransform is rebuilt with zero rotation and a negative cell height
        ' (north-up). The target must already have this raster's rows and columns for the extent
        ' to match.
        GDAL.GDALSetGeoTransform(hDS, New Double() {m_fLeft, m_fCellSize, 0, m_fTop, 0, -m_fCellSize})
        GDAL.GDALSetProjection(hDS, m_sProjection)
    End Sub

    Public Shared Function Exists(ByVal sFullPath As String) As Boolean
        ' A folder at the path counts as taken, just as a file does.
        Return IO.File.Exists(sFullPath) OrElse IO.Directory.Exists(sFullPath)
    End Function

    Public Shared Function GetNewSafeName(ByVal sFolder As String, ByVal sName As String) As String
        Return GetNewSafeName(sFolder, RasterTypes.TIFF, sName)
    End Function

    ''' <summary>
    ''' A path in the folder for a raster that does not exist yet, its name made of safe characters
    ''' and no longer than My.Settings.SafeRasterFileNameLength (a number is added to make it free).
    ''' </summary>
    Public Shared Function GetNewSafeName(ByVal sFolder As String, ByVal eType As RasterTypes, ByVal sName As String) As String
        Dim nMaxLength As Integer = My.Settings.SafeRasterFileNameLength
        Dim sSafe As String = FileSystem.FileSystem.RemoveDangerousCharacters(sName)
        ' The name is cut to the maximum length before the first try.
        Dim sCandidate As String = sSafe.Substring(0, Math.Min(nMaxLength, sSafe.Length))
        Dim n As Integer = 0
        ' For example, with a maximum of 10 and the safe name "DoDThresholded", the first try is
        ' "DoDThresho". If that is taken, n = 1 gives "DoDThresh1", and n = 10 gives "DoDThres10".
        Do While Exists(IO.Path.Combine(sFolder, sCandidate & ".tif"))
            n += 1
            ' The prefix shrinks by the number of digits in n, so the candidate never exceeds the
            ' maximum length.
            sCandidate = sSafe.Substring(0, Math.Min(nMaxLength - n.ToString.Length, sSafe.Length)) & n.ToString
        Loop
        Return IO.Path.Combine(sFolder, sCandidate & ".tif")
    End Function

End Class
End Namespace
