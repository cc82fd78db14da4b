' Stand-in for ArcGIS's geoprocessing (ESRI.ArcGIS.Geoprocessor and the toolbox classes). Not the real
' library. Execute records the tool, its parameters and the environment as its messages and in
' Geoprocessor.Runs; like ArcGIS it reports an error (severity 2) when an input dataset that the tool
' names does not exist, and otherwise does the tool's work through GDAL/OGR (Debian libgdal32, through
' its C API), honouring the environment's workspace, extent and cellSize: Raster Calculator on one
' raster path, Slope, Hillshade, Point Density, Clip, Union, Intersect, Erase, Buffer, Dissolve, Add
' Field, Calculate Field (a string literal), Make Feature Layer and Select Layer By Attribute (named
' layers and their selections are kept here). A tool that GDAL/OGR has no operation for (Spatial Join,
' Generate Near Table, Statistics, Create Thiessen Polygons, Smooth Polygon, Aggregate Polygons) is
' recorded only. Licences are not checked here.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports ESRI.ArcGIS.DataSourcesFile

Namespace Geoprocessor

    ''' <summary>A geoprocessing tool.</summary>
    Public Interface IGPProcess
        ReadOnly Property ToolName() As String
        ReadOnly Property ToolboxAlias() As String
    End Interface

    ''' <summary>A tool that ran: the tool and the environment values set at the time.</summary>
    Public Class GPRun
        Public Property Tool() As IGPProcess
        Public Property Environment() As Dictionary(Of String, Object)
    End Class

    Public Class Geoprocessor

        Private Shared ReadOnly m_runs As New List(Of GPRun)
        Private ReadOnly m_environment As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly m_messages As New List(Of KeyValuePair(Of Integer, String))

        Public Property AddOutputsToMap() As Boolean = True
        Public Property TemporaryMapLayers() As Boolean

        ''' <summary>Every tool run in this process, oldest first.</summary>
        Public Shared ReadOnly Property Runs() As List(Of GPRun)
            Get
                Return m_runs
            End Get
        End Property

        Public Sub SetEnvironmentValue(ByVal environmentName As String, ByVal value As Object)
            m_environment(environmentName) = value
        End Sub

        Public Sub ClearMessages()
            m_messages.Clear()
        End Sub

        Public ReadOnly Property MessageCount() As Integer
            Get
                Return m_messages.Count
            End Get
        End Property

        Public Function GetMessage(ByVal index As Integer) As String
            Return m_messages(index).Value
        End Function

        ''' <summary>0 information, 1 warning, 2 error.</summary>
        Public ReadOnly Property MaxSeverity() As Integer
            Get
                Return If(m_messages.Count = 0, 0, m_messages.Max(Function(m) m.Key))
            End Get
        End Property

        ''' <summary>
        ''' The trackCancel argument is ignored here, so a run cannot be cancelled through it as it
        ''' can in ArcObjects.
        ''' </summary>
        Public Function Execute(ByVal process As IGPProcess, ByVal trackCancel As esriSystem.ITrackCancel) As Object
            Dim tool As GPTool = process
            m_runs.Add(New GPRun With {.Tool = process, .Environment = New Dictionary(Of String, Object)(m_environment)})
            m_messages.Add(New KeyValuePair(Of Integer, String)(0, "Executing: " & process.ToolName & " " & String.Join(" ", tool.Parameters.Select(Function(p) p.Key & "=" & Convert.ToString(p.Value)))))
            Dim env As New GPEnvironment(m_environment)
            For Each param As KeyValuePair(Of String, Object) In tool.Parameters.Where(Function(p) GPTool.IsInput(p.Key))
                For Each sDataset As String In GPTool.MissingDatasets(param.Value, env)
                    m_messages.Add(New KeyValuePair(Of Integer, String)(2, "ERROR 000732: " & param.Key & ": Dataset " & sDataset & " does not exist or is not supported"))
                Next
            Next
            If MaxSeverity < 2 Then
                Try
                    tool.Run(env)
                Catch ex As Exception
                    m_messages.Add(New KeyValuePair(Of Integer, String)(2, "ERROR 999999: Error executing function. " & ex.Message))
                End Try
            End If
            m_messages.Add(New KeyValuePair(Of Integer, String)(If(MaxSeverity = 2, 2, 0), If(MaxSeverity = 2, "Failed to execute (" & process.ToolName & ").", "Succeeded.")))
            ' This returns Nothing, where ArcObjects' Geoprocessor.Execute returns an
            ' IGeoProcessorResult. A failed tool is only recorded here, as severity-2 messages and
            ' in MaxSeverity; the ArcObjects Execute throws an exception when the tool fails.
            Return Nothing
        End Function

    End Class

    ''' <summary>A tool's parameters are the public properties that its class declares.</summary>
    Public MustInherit Class GPTool
        Implements IGPProcess

        Public ReadOnly Property ToolName() As String Implements IGPProcess.ToolName
            Get
                Return Me.GetType().Name
            End Get
        End Property

        Public MustOverride ReadOnly Property ToolboxAlias() As String Implements IGPProcess.ToolboxAlias

        Public ReadOnly Property Parameters() As List(Of KeyValuePair(Of String, Object))
            Get
                Return Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) _
                    .Select(Function(p) New KeyValuePair(Of String, Object)(p.Name, p.GetValue(Me))).ToList()
            End Get
        End Property

        ''' <summary>Input datasets: in_... and ..._features parameters that are not outputs.</summary>
        Friend Shared Function IsInput(ByVal sName As String) As Boolean
            Return (sName.StartsWith("in_") OrElse sName.EndsWith("_features")) AndAlso Not sName.StartsWith("out_")
        End Function

        ''' <summary>The datasets named in a (multi)value that do not exist on disk, in the workspace or as a kept layer.</summary>
        Friend Shared Function MissingDatasets(ByVal value As Object, ByVal env As GPEnvironment) As List(Of String)
            Dim lMissing As New List(Of String)
            If TypeOf value Is String Then
                For Each sPart As String In GPEnvironment.Parts(value)
                    Dim sPath As String = env.DatasetPath(sPart)
                    If Not (IO.File.Exists(sPath) OrElse IO.File.Exists(sPath & ".shp") OrElse IO.Directory.Exists(sPath)) Then lMissing.Add(sPart)
                Next
            ElseIf value Is Nothing Then
                ' A Nothing input is reported here as ERROR 000732 on "(none)"; ArcGIS reports a
                ' missing required value as ERROR 000735. Values that are neither strings nor
                ' Nothing, such as layer objects, are never checked for existence here.
                lMissing.Add("(none)")
            End If
            Return lMissing
        End Function

        ''' <summary>Does the tool's work. A tool that GDAL/OGR has no operation for is only recorded.</summary>
        Friend Overridable Sub Run(ByVal env As GPEnvironment)
        End Sub
    End Class

    ''' <summary>A layer made by Make Feature Layer: its shapefile and the FIDs selected (Nothing: no selection).</summary>
    Friend Class KeptLayer
        Public Path As String
        Public Selection As List(Of Long)
    End Class

    ''' <summary>The environment of one run: paths resolve against the workspace; extent and cell size.</summary>
    Friend Class GPEnvironment

        ''' <summary>The layers made in this process, by name.</summary>
        Public Shared ReadOnly Layers As New Dictionary(Of String, KeptLayer)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly m_values As Dictionary(Of String, Object)

        Shared Sub New()
            Ogr.GDALAllRegister()
        End Sub

        Public Sub New(ByVal values As Dictionary(Of String, Object))
            m_values = values
        End Sub

        ''' <summary>The datasets of a multivalue such as "a #; b".</summary>
        Public Shared Function Parts(ByVal value As Object) As List(Of String)
            Return CStr(value).Split(";"c).Select(Function(p) p.Trim().TrimEnd("#"c).Trim()).Where(Function(p) p <> "").ToList()
        End Function

        ''' <summary>A full path: quotes trimmed, relative to the workspace; a kept layer gives its shapefile.</summary>
        Public Function DatasetPath(ByVal value As Object) As String
            Dim layer As KeptLayer = FindLayer(value)
            If layer IsNot Nothing Then Return layer.Path
            If TypeOf value Is Carto.IFeatureLayer Then value = CType(value, Carto.IFeatureLayer).FeatureClass
            If TypeOf value Is ShapefileFeatureClass Then Return CType(value, ShapefileFeatureClass).Path
            Dim sPath As String = CStr(value).Trim().Trim(""""c)
            If m_values.ContainsKey("workspace") Then sPath = IO.Path.Combine(CStr(m_values("workspace")), sPath)
            Return sPath
        End Function

        ''' <summary>An output feature class: a shapefile path.</summary>
        Public Function ShapefilePath(ByVal value As Object) As String
            Dim sPath As String = DatasetPath(value)
            Return If(IO.Path.HasExtension(sPath), sPath, sPath & ".shp")
        End Function

        ''' <summary>The kept layer given by its name or as a layer, else Nothing.</summary>
        Public Shared Function FindLayer(ByVal value As Object) As KeptLayer
            Dim sName As String = If(TypeOf value Is Carto.ILayer, CType(value, Carto.ILayer).Name, TryCast(value, String))
            Dim layer As KeptLayer = Nothing
            If sName IsNot Nothing Then Layers.TryGetValue(sName, layer)
            Return layer
        End Function

        ''' <summary>The extent environment ("left bottom right top").</summary>
        Public Function Extent() As Double()
            If Not m_values.ContainsKey("extent") Then Throw New InvalidOperationException("The extent environment is not set.")
            Return CStr(m_values("extent")).Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(v) Double.Parse(v)).ToArray()
        End Function

        Public Function CellSize() As Double
            If Not m_values.ContainsKey("cellSize") Then Throw New InvalidOperationException("The cellSize environment is not set.")
            Return Convert.ToDouble(m_values("cellSize"))
        End Function
    End Class

    ''' <summary>GDAL's raster programs and OGR's overlays, as the tools call them.</summary>
    Friend Module GdalTools
        Private Const Gdal As String = "libgdal.so.32"
        Private Const GDAL_OF_RASTER As Integer = &H2
        Private Const GF_Read As Integer = 0
        Private Const GF_Write As Integer = 1
        Private Const GDT_Float64 As Integer = 7
        Private Const wkbPolygon As Integer = 3

        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALWarpAppOptionsNew(ByVal argv As String(), ByVal binary As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub GDALWarpAppOptionsFree(ByVal options As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALWarp(ByVal dest As Byte(), ByVal destDataset As IntPtr, ByVal count As Integer, ByVal sources As IntPtr(), ByVal options As IntPtr, ByRef usageError As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALDEMProcessingOptionsNew(ByVal argv As String(), ByVal binary As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub GDALDEMProcessingOptionsFree(ByVal options As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALDEMProcessing(ByVal dest As Byte(), ByVal source As IntPtr, ByVal processing As Byte(), ByVal colorFile As Byte(), ByVal options As IntPtr, ByRef usageError As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGridOptionsNew(ByVal argv As String(), ByVal binary As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub GDALGridOptionsFree(ByVal options As IntPtr)
        End Sub
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGrid(ByVal dest As Byte(), ByVal source As IntPtr, ByVal options As IntPtr, ByRef usageError As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGetRasterBand(ByVal dataset As IntPtr, ByVal band As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGetRasterNoDataValue(ByVal band As IntPtr, ByRef success As Integer) As Double
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGetRasterXSize(ByVal dataset As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGetRasterYSize(ByVal dataset As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALRasterIO(ByVal band As IntPtr, ByVal rwFlag As Integer, ByVal xOff As Integer, ByVal yOff As Integer, ByVal xSize As Integer, ByVal ySize As Integer, <[In](), Out()> ByVal data As Double(), ByVal bufXSize As Integer, ByVal bufYSize As Integer, ByVal bufType As Integer, ByVal pixelSpace As Integer, ByVal lineSpace As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALGetDriverByName(ByVal name As Byte()) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALCreate(ByVal driver As IntPtr, ByVal path As Byte(), ByVal xSize As Integer, ByVal ySize As Integer, ByVal bands As Integer, ByVal type As Integer, ByVal options As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function GDALDatasetCreateLayer(ByVal dataset As IntPtr, ByVal name As Byte(), ByVal srs As IntPtr, ByVal geometryType As Integer, ByVal options As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_GetSpatialRef(ByVal layer As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_GetGeomType(ByVal layer As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_CreateFeature(ByVal layer As IntPtr, ByVal feature As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_Clip(ByVal input As IntPtr, ByVal method As IntPtr, ByVal result As IntPtr, ByVal options As String(), ByVal progress As IntPtr, ByVal progressArg As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_Union(ByVal input As IntPtr, ByVal method As IntPtr, ByVal result As IntPtr, ByVal options As String(), ByVal progress As IntPtr, ByVal progressArg As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_Intersection(ByVal input As IntPtr, ByVal method As IntPtr, ByVal result As IntPtr, ByVal options As String(), ByVal progress As IntPtr, ByVal progressArg As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_L_Erase(ByVal input As IntPtr, ByVal method As IntPtr, ByVal result As IntPtr, ByVal options As String(), ByVal progress As IntPtr, ByVal progressArg As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_FD_GetFieldIndex(ByVal defn As IntPtr, ByVal name As Byte()) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_Create(ByVal defn As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_SetFrom(ByVal feature As IntPtr, ByVal source As IntPtr, ByVal forgiving As Integer) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_F_SetGeometryDirectly(ByVal feature As IntPtr, ByVal geom As IntPtr) As Integer
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_G_Buffer(ByVal geom As IntPtr, ByVal distance As Double, ByVal quadSegs As Integer) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Function OGR_G_Union(ByVal geom As IntPtr, ByVal other As IntPtr) As IntPtr
        End Function
        <DllImport(Gdal, CallingConvention:=CallingConvention.Cdecl)> Sub OGR_G_DestroyGeometry(ByVal geom As IntPtr)
        End Sub

        ''' <summary>A NULL-terminated argument list, numbers written as GDAL reads them.</summary>
        Private Function Args(ByVal ParamArray values As Object()) As String()
            Return values.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)).Concat({Nothing}).ToArray()
        End Function

        Private Function Open(ByVal path As String, ByVal flags As Integer) As IntPtr
            Ogr.CPLErrorReset()
            Dim dataset As IntPtr = Ogr.GDALOpenEx(Ogr.ToUtf8(path), flags Or Ogr.GDAL_OF_VERBOSE_ERROR, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero)
            If dataset = IntPtr.Zero Then Throw Ogr.Failure("Opening " & path)
            Return dataset
        End Function

        ''' <summary>Checks a program's output dataset and closes it.</summary>
        Private Sub Finish(ByVal result As IntPtr, ByVal what As String)
            If result = IntPtr.Zero Then Throw Ogr.Failure(what)
            Ogr.GDALClose(result)
        End Sub

        ''' <summary>The raster resampled (nearest) onto the extent and cell size; NoData kept, or Single.MinValue when it has none.</summary>
        Sub Resample(ByVal source As String, ByVal dest As String, ByVal extent As Double(), ByVal cellSize As Double)
            Dim src As IntPtr = Open(source, GDAL_OF_RASTER)
            Try
                Dim hasNoData As Integer
                GDALGetRasterNoDataValue(GDALGetRasterBand(src, 1), hasNoData)
                Dim lArgs As New List(Of Object) From {"-te", extent(0), extent(1), extent(2), extent(3), "-tr", cellSize, cellSize, "-r", "near"}
                If hasNoData = 0 Then lArgs.AddRange({"-dstnodata", Single.MinValue.ToString("R", Globalization.CultureInfo.InvariantCulture)})
                Dim options As IntPtr = GDALWarpAppOptionsNew(Args(lArgs.ToArray()), IntPtr.Zero)
                Dim usageError As Integer
                Finish(GDALWarp(Ogr.ToUtf8(dest), IntPtr.Zero, 1, {src}, options, usageError), "Resampling " & source)
                GDALWarpAppOptionsFree(options)
            Finally
                Ogr.GDALClose(src)
            End Try
        End Sub

        ''' <summary>gdaldem's "slope" or "hillshade" of a DEM.</summary>
        Sub DEMProcessing(ByVal source As String, ByVal dest As String, ByVal processing As String, ByVal ParamArray arguments As Object())
            Dim src As IntPtr = Open(source, GDAL_OF_RASTER)
            Try
                Dim options As IntPtr = GDALDEMProcessingOptionsNew(Args(arguments), IntPtr.Zero)
                Dim usageError As Integer
                Finish(GDALDEMProcessing(Ogr.ToUtf8(dest), src, Ogr.ToUtf8(processing), Nothing, options, usageError), "Computing the " & processing & " of " & source)
                GDALDEMProcessingOptionsFree(options)
            Finally
                Ogr.GDALClose(src)
            End Try
        End Sub

        ''' <summary>Points within radius of each cell centre, per square map unit, on the extent and cell size.</summary>
        Sub PointDensity(ByVal points As String, ByVal dest As String, ByVal extent As Double(), ByVal cellSize As Double, ByVal radius As Double)
            Dim nCols As Integer = CInt(Math.Round((extent(2) - extent(0)) / cellSize))
            Dim nRows As Integer = CInt(Math.Round((extent(3) - extent(1)) / cellSize))
            Dim src As IntPtr = Open(points, Ogr.GDAL_OF_VECTOR)
            Try
                Dim options As IntPtr = GDALGridOptionsNew(Args("-a", String.Format(Globalization.CultureInfo.InvariantCulture, "count:radius1={0}:radius2={0}", radius),
                    "-txe", extent(0), extent(0) + nCols * cellSize, "-tye", extent(1), extent(1) + nRows * cellSize, "-outsize", nCols, nRows, "-ot", "Float32"), IntPtr.Zero)
                Dim usageError As Integer
                Finish(GDALGrid(Ogr.ToUtf8(dest), src, options, usageError), "Counting the points of " & points)
                GDALGridOptionsFree(options)
            Finally
                Ogr.GDALClose(src)
            End Try
            Dim result As IntPtr = Open(dest, GDAL_OF_RASTER Or Ogr.GDAL_OF_UPDATE)
            Try
                Dim band As IntPtr = GDALGetRasterBand(result, 1)
                Dim cells(nCols * nRows - 1) As Double
                Ogr.Check(GDALRasterIO(band, GF_Read, 0, 0, nCols, nRows, cells, nCols, nRows, GDT_Float64, 0, 0), "Reading " & dest)
                Dim area As Double = Math.PI * radius * radius
                For i As Integer = 0 To cells.Length - 1
                    cells(i) /= area
                Next
                Ogr.Check(GDALRasterIO(band, GF_Write, 0, 0, nCols, nRows, cells, nCols, nRows, GDT_Float64, 0, 0), "Writing " & dest)
            Finally
                Ogr.GDALClose(result)
            End Try
        End Sub

        ''' <summary>A new shapefile with one layer of this type and spatial reference.</summary>
        Private Function CreateShapefile(ByVal path As String, ByVal srs As IntPtr, ByVal geometryType As Integer, ByRef layer As IntPtr) As IntPtr
            Ogr.CPLErrorReset()
            Dim dataset As IntPtr = GDALCreate(GDALGetDriverByName(Ogr.ToUtf8("ESRI Shapefile")), Ogr.ToUtf8(path), 0, 0, 0, 0, IntPtr.Zero)
            If dataset = IntPtr.Zero Then Throw Ogr.Failure("Creating " & path)
            layer = GDALDatasetCreateLayer(dataset, Ogr.ToUtf8(IO.Path.GetFileNameWithoutExtension(path)), srs, geometryType, IntPtr.Zero)
            If layer = IntPtr.Zero Then
                Dim ex As Exception = Ogr.Failure("Creating the layer of " & path)
                Ogr.GDALClose(dataset)
                Throw ex
            End If
            Return dataset
        End Function

        ''' <summary>OGR's Clip, Union, Intersection or Erase of input by method into a new shapefile; the fields are kept.</summary>
        Sub Overlay(ByVal operation As String, ByVal input As String, ByVal method As String, ByVal dest As String)
            Dim inDS As IntPtr = Open(input, Ogr.GDAL_OF_VECTOR)
            Dim methodDS As IntPtr = IntPtr.Zero, outDS As IntPtr = IntPtr.Zero
            Try
                methodDS = Open(method, Ogr.GDAL_OF_VECTOR)
                Dim inLayer As IntPtr = Ogr.GDALDatasetGetLayer(inDS, 0), methodLayer As IntPtr = Ogr.GDALDatasetGetLayer(methodDS, 0)
                Dim outLayer As IntPtr
                outDS = CreateShapefile(dest, OGR_L_GetSpatialRef(inLayer), OGR_L_GetGeomType(inLayer), outLayer)
                Dim options As String() = {"SKIP_FAILURES=YES", "PROMOTE_TO_MULTI=YES", "KEEP_LOWER_DIMENSION_GEOMETRIES=NO", Nothing}
                Dim err As Integer
                Select Case operation
                    Case "Clip" : err = OGR_L_Clip(inLayer, methodLayer, outLayer, options, IntPtr.Zero, IntPtr.Zero)
                    Case "Union" : err = OGR_L_Union(inLayer, methodLayer, outLayer, options, IntPtr.Zero, IntPtr.Zero)
                    Case "Intersect" : err = OGR_L_Intersection(inLayer, methodLayer, outLayer, options, IntPtr.Zero, IntPtr.Zero)
                    Case Else : err = OGR_L_Erase(inLayer, methodLayer, outLayer, options, IntPtr.Zero, IntPtr.Zero)
                End Select
                Ogr.Check(err, operation & " of " & input & " and " & method)
            Finally
                If outDS <> IntPtr.Zero Then Ogr.GDALClose(outDS)
                If methodDS <> IntPtr.Zero Then Ogr.GDALClose(methodDS)
                Ogr.GDALClose(inDS)
            End Try
        End Sub

        ''' <summary>
        ''' Each shape buffered by distance (0: as it is) into a new polygon shapefile, with its fields; or,
        ''' dissolved, one shape of them all without fields.
        ''' </summary>
        Sub BufferShapes(ByVal input As String, ByVal dest As String, ByVal distance As Double, ByVal dissolve As Boolean)
            Dim inDS As IntPtr = Open(input, Ogr.GDAL_OF_VECTOR)
            Dim outDS As IntPtr = IntPtr.Zero
            Try
                Dim inLayer As IntPtr = Ogr.GDALDatasetGetLayer(inDS, 0)
                Dim outLayer As IntPtr
                outDS = CreateShapefile(dest, OGR_L_GetSpatialRef(inLayer), wkbPolygon, outLayer)
                Dim inDefn As IntPtr = Ogr.OGR_L_GetLayerDefn(inLayer)
                If Not dissolve Then
                    For i As Integer = 0 To Ogr.OGR_FD_GetFieldCount(inDefn) - 1
                        Ogr.Check(Ogr.OGR_L_CreateField(outLayer, Ogr.OGR_FD_GetFieldDefn(inDefn, i), 1), "Adding the fields of " & input & " to " & dest)
                    Next
                End If
                Dim dissolved As IntPtr = IntPtr.Zero
                Ogr.OGR_L_ResetReading(inLayer)
                Dim feature As IntPtr = Ogr.OGR_L_GetNextFeature(inLayer)
                Do Until feature = IntPtr.Zero
                    Dim shape As IntPtr = OGR_G_Buffer(Ogr.OGR_F_GetGeometryRef(feature), distance, 30)
                    If dissolve Then
                        Dim merged As IntPtr = If(dissolved = IntPtr.Zero, shape, OGR_G_Union(dissolved, shape))
                        If merged <> shape Then
                            OGR_G_DestroyGeometry(dissolved)
                            OGR_G_DestroyGeometry(shape)
                        End If
                        dissolved = merged
                    Else
                        WriteShape(outLayer, shape, feature)
                    End If
                    Ogr.OGR_F_Destroy(feature)
                    feature = Ogr.OGR_L_GetNextFeature(inLayer)
                Loop
                If dissolved <> IntPtr.Zero Then WriteShape(outLayer, dissolved, IntPtr.Zero)
            Finally
                If outDS <> IntPtr.Zero Then Ogr.GDALClose(outDS)
                Ogr.GDALClose(inDS)
            End Try
        End Sub

        ''' <summary>Adds a feature of this shape (owned by the feature from then on), with the fields of source when given.</summary>
        Private Sub WriteShape(ByVal layer As IntPtr, ByVal shape As IntPtr, ByVal source As IntPtr)
            Dim feature As IntPtr = OGR_F_Create(Ogr.OGR_L_GetLayerDefn(layer))
            Try
                If source <> IntPtr.Zero Then OGR_F_SetFrom(feature, source, 1)
                OGR_F_SetGeometryDirectly(feature, shape)
                Ogr.Check(OGR_L_CreateFeature(layer, feature), "Writing a feature")
            Finally
                Ogr.OGR_F_Destroy(feature)
            End Try
        End Sub

        ''' <summary>A field of type "TEXT" (a string field), the type the code adds.</summary>
        Sub AddField(ByVal path As String, ByVal name As String, ByVal type As String)
            If Not String.Equals(type, "TEXT", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("The field type " & type & " is not supported here.")
            Dim dataset As IntPtr = Open(path, Ogr.GDAL_OF_VECTOR Or Ogr.GDAL_OF_UPDATE)
            Dim fieldDefn As IntPtr = Ogr.OGR_Fld_Create(Ogr.ToUtf8(name), Ogr.OFTString)
            Try
                Ogr.Check(Ogr.OGR_L_CreateField(Ogr.GDALDatasetGetLayer(dataset, 0), fieldDefn, 1), "Adding the field " & name & " to " & path)
            Finally
                Ogr.OGR_Fld_Destroy(fieldDefn)
                Ogr.GDALClose(dataset)
            End Try
        End Sub

        ''' <summary>
        ''' The FIDs of the features that meet the where clause. As ArcGIS reads a shapefile, an unset text
        ''' value compares as ' ' (OGR reads it as NULL or '').
        ''' </summary>
        Function SelectFeatures(ByVal path As String, ByVal where As String) As List(Of Long)
            If Not String.IsNullOrWhiteSpace(where) Then
                where = Text.RegularExpressions.Regex.Replace(where, "(""[^""]+""|\w+)\s*=\s*' '", "($1 IS NULL OR $1 = '' OR $1 = ' ')")
            End If
            Dim fids As New List(Of Long)
            Dim dataset As IntPtr = Open(path, Ogr.GDAL_OF_VECTOR)
            Try
                Dim layer As IntPtr = Ogr.GDALDatasetGetLayer(dataset, 0)
                Ogr.CPLErrorReset()
                Ogr.Check(Ogr.OGR_L_SetAttributeFilter(layer, Ogr.ToUtf8(If(String.IsNullOrWhiteSpace(where), Nothing, where))), "Applying the where clause " & where & " to " & path)
                Dim feature As IntPtr = Ogr.OGR_L_GetNextFeature(layer)
                Do Until feature = IntPtr.Zero
                    fids.Add(Ogr.OGR_F_GetFID(feature))
                    Ogr.OGR_F_Destroy(feature)
                    feature = Ogr.OGR_L_GetNextFeature(layer)
                Loop
            Finally
                Ogr.GDALClose(dataset)
            End Try
            Return fids
        End Function

        ''' <summary>Sets a field to a text value on each feature, or on the selected ones (FIDs) when given.</summary>
        Sub CalculateField(ByVal path As String, ByVal field As String, ByVal value As String, ByVal selection As List(Of Long))
            Dim dataset As IntPtr = Open(path, Ogr.GDAL_OF_VECTOR Or Ogr.GDAL_OF_UPDATE)
            Try
                Dim layer As IntPtr = Ogr.GDALDatasetGetLayer(dataset, 0)
                Dim index As Integer = OGR_FD_GetFieldIndex(Ogr.OGR_L_GetLayerDefn(layer), Ogr.ToUtf8(field))
                If index < 0 Then Throw New ArgumentException("The field " & field & " does not exist in " & path & ".")
                Ogr.OGR_L_ResetReading(layer)
                Dim feature As IntPtr = Ogr.OGR_L_GetNextFeature(layer)
                Do Until feature = IntPtr.Zero
                    Try
                        If selection Is Nothing OrElse selection.Contains(Ogr.OGR_F_GetFID(feature)) Then
                            Ogr.OGR_F_SetFieldString(feature, index, Ogr.ToUtf8(value))
                            Ogr.Check(Ogr.OGR_L_SetFeature(layer, feature), "Setting " & field & " in " & path)
                        End If
                    Finally
                        Ogr.OGR_F_Destroy(feature)
                    End Try
                    feature = Ogr.OGR_L_GetNextFeature(layer)
                Loop
            Finally
                Ogr.GDALClose(dataset)
            End Try
        End Sub
    End Module

End Namespace

Namespace AnalysisTools

    Public MustInherit Class AnalysisTool
        Inherits Geoprocessor.GPTool
        Public Overrides ReadOnly Property ToolboxAlias() As String
            Get
                Return "analysis"
            End Get
        End Property
    End Class

    Public Class SpatialJoin
        Inherits AnalysisTool
        Public Property target_features() As Object
        Public Property join_features() As Object
        Public Property out_feature_class() As Object
        Public Property join_operation() As Object
        Public Property join_type() As Object
    End Class

    Public Class GenerateNearTable
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property near_features() As Object
        Public Property out_table() As Object
        Public Property search_radius() As Object
        Public Property location() As Object
        Public Property angle() As Object
        Public Property closest() As Object
        Public Property closest_count() As Object
    End Class

    Public Class Statistics
        Inherits AnalysisTool
        Public Property in_table() As Object
        Public Property out_table() As Object
        Public Property statistics_fields() As Object
        Public Property case_field() As Object
    End Class

    Public Class Buffer
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object
        Public Property buffer_distance_or_field() As Object
        Public Property line_side() As Object
        Public Property line_end_type() As Object
        Public Property dissolve_option() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            ' The distance must convert to a plain number here, so a linear unit such as "100
            ' Meters" or a field name throws; ArcGIS accepts both. The line_side and line_end_type
            ' parameters are ignored, and any dissolve_option other than ALL, including LIST,
            ' gives undissolved shapes.
            Geoprocessor.GdalTools.BufferShapes(env.DatasetPath(in_features), env.ShapefilePath(out_feature_class), Convert.ToDouble(buffer_distance_or_field), String.Equals(CStr(dissolve_option), "ALL", StringComparison.OrdinalIgnoreCase))
        End Sub
    End Class

    Public Class Clip
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property clip_features() As Object
        Public Property out_feature_class() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Geoprocessor.GdalTools.Overlay("Clip", env.DatasetPath(in_features), env.DatasetPath(clip_features), env.ShapefilePath(out_feature_class))
        End Sub
    End Class

    Public Class CreateThiessenPolygons
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object
        Public Property fields_to_copy() As Object
    End Class

    Public Class Intersect
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            ' Only exactly two inputs are overlaid here; ArcGIS Intersect takes any number of
            ' input feature classes.
            Union.Overlay("Intersect", in_features, out_feature_class, env)
        End Sub
    End Class

    Public Class [Erase]
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property erase_features() As Object
        Public Property out_feature_class() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Geoprocessor.GdalTools.Overlay("Erase", env.DatasetPath(in_features), env.DatasetPath(erase_features), env.ShapefilePath(out_feature_class))
        End Sub
    End Class

    Public Class Union
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object
        Public Property gaps() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            ' The gaps parameter is ignored here, unlike ArcGIS Union, where NO_GAPS fills
            ' enclosed areas.
            Overlay("Union", in_features, out_feature_class, env)
        End Sub

        ''' <summary>An overlay of the two feature classes of a multivalue ("a #; b").</summary>
        Friend Shared Sub Overlay(ByVal operation As String, ByVal inputs As Object, ByVal output As Object, ByVal env As Geoprocessor.GPEnvironment)
            Dim lInputs As List(Of String) = Geoprocessor.GPEnvironment.Parts(inputs)
            If lInputs.Count <> 2 Then Throw New ArgumentException(operation & " takes two input feature classes here.")
            Geoprocessor.GdalTools.Overlay(operation, env.DatasetPath(lInputs(0)), env.DatasetPath(lInputs(1)), env.ShapefilePath(output))
        End Sub
    End Class

End Namespace

Namespace CartographyTools

    Public MustInherit Class CartographyTool
        Inherits Geoprocessor.GPTool
        Public Overrides ReadOnly Property ToolboxAlias() As String
            Get
                Return "cartography"
            End Get
        End Property
    End Class

    Public Class AggregatePolygons
        Inherits CartographyTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object
        Public Property aggregation_distance() As Object
        Public Property minimum_area() As Object
        Public Property minimum_hole_size() As Object
        Public Property orthogonality_option() As Object
        Public Property out_table() As Object
    End Class

    Public Class SmoothPolygon
        Inherits CartographyTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object
        Public Property algorithm() As Object
        Public Property tolerance() As Object
        Public Property endpoint_option() As Object
        Public Property error_option() As Object
    End Class

End Namespace

Namespace DataManagementTools

    Public MustInherit Class DataManagementTool
        Inherits Geoprocessor.GPTool
        Public Overrides ReadOnly Property ToolboxAlias() As String
            Get
                Return "management"
            End Get
        End Property
    End Class

    Public Class Dissolve
        Inherits DataManagementTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            ' The result is always a single polygon shape with no fields, made by buffering each
            ' shape by 0 and unioning them. ArcGIS Dissolve keeps the input's geometry type and
            ' can group by dissolve fields, which this stub does not declare.
            Geoprocessor.GdalTools.BufferShapes(env.DatasetPath(in_features), env.ShapefilePath(out_feature_class), 0, True)
        End Sub
    End Class

    Public Class MakeFeatureLayer
        Inherits DataManagementTool
        Public Property in_features() As Object
        Public Property out_layer() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            ' An existing kept layer of the same name is replaced here without any error or
            ' overwrite check.
            Geoprocessor.GPEnvironment.Layers(CStr(out_layer)) = New Geoprocessor.KeptLayer With {.Path = env.ShapefilePath(in_features)}
        End Sub
    End Class

    Public Class SelectLayerByAttribute
        Inherits DataManagementTool
        Public Property in_layer_or_view() As Object
        Public Property selection_type() As Object
        Public Property where_clause() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Dim layer As Geoprocessor.KeptLayer = Geoprocessor.GPEnvironment.FindLayer(in_layer_or_view)
            If layer Is Nothing Then Throw New ArgumentException("The input is not a layer made by Make Feature Layer.")
            ' An unset selection_type throws here, because CStr(Nothing) is empty. ArcGIS treats
            ' NEW_SELECTION as the default.
            If Not String.Equals(CStr(selection_type), "NEW_SELECTION", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("The selection type " & CStr(selection_type) & " is not supported.")
            layer.Selection = Geoprocessor.GdalTools.SelectFeatures(layer.Path, CStr(where_clause))
        End Sub
    End Class

    Public Class CalculateField
        Inherits DataManagementTool
        Public Property in_table() As Object
        Public Property field() As Object
        Public Property expression() As Object
        Public Property expression_type() As Object
        Public Property code_block() As Object

        ''' <summary>The expression must be a string literal, such as "Other", in VB or PYTHON.</summary>
        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Dim literal As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(CStr(expression), "^\s*([""'])(.*)\1\s*$")
            If Not literal.Success Then Throw New ArgumentException("Only a string literal can be calculated here: " & CStr(expression))
            Dim layer As Geoprocessor.KeptLayer = Geoprocessor.GPEnvironment.FindLayer(in_table)
            Geoprocessor.GdalTools.CalculateField(env.ShapefilePath(in_table), CStr(field), literal.Groups(2).Value, If(layer Is Nothing, Nothing, layer.Selection))
        End Sub
    End Class

    Public Class AddField
        Inherits DataManagementTool
        Public Property in_table() As Object
        Public Property field_name() As Object
        Public Property field_type() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Geoprocessor.GdalTools.AddField(env.ShapefilePath(in_table), CStr(field_name), CStr(field_type))
        End Sub
    End Class

End Namespace

Namespace SpatialAnalystTools

    Public MustInherit Class SpatialAnalystTool
        Inherits Geoprocessor.GPTool
        Public Overrides ReadOnly Property ToolboxAlias() As String
            Get
                Return "sa"
            End Get
        End Property
    End Class

    Public Class RasterCalculator
        Inherits SpatialAnalystTool
        Public Property expression() As Object
        Public Property output_raster() As Object

        ''' <summary>The expression must be one quoted raster path: it is resampled onto the environment's extent and cell size.</summary>
        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Dim raster As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(CStr(expression), "^\s*""([^""]+)""\s*$")
            If Not raster.Success Then Throw New ArgumentException("Only a quoted raster path can be calculated here: " & CStr(expression))
            Geoprocessor.GdalTools.Resample(env.DatasetPath(raster.Groups(1).Value), env.DatasetPath(output_raster), env.Extent(), env.CellSize())
        End Sub
    End Class

    Public Class Hillshade
        Inherits SpatialAnalystTool
        Public Property in_raster() As Object
        Public Property out_raster() As Object

        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            ' No azimuth, altitude or z-factor parameters are declared here, so gdaldem's own
            ' defaults always apply.
            Geoprocessor.GdalTools.DEMProcessing(env.DatasetPath(in_raster), env.DatasetPath(out_raster), "hillshade")
        End Sub
    End Class

    Public Class Slope
        Inherits SpatialAnalystTool
        Public Property in_raster() As Object
        Public Property out_raster() As Object
        Public Property output_measurement() As Object

        ''' <summary>In "DEGREE" (the default) or "PERCENT_RISE"; the edges are computed, so the slope has the DEM's grid.</summary>
        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Dim bPercent As Boolean = String.Equals(CStr(output_measurement), "PERCENT_RISE", StringComparison.OrdinalIgnoreCase)
            ' No z_factor parameter is declared here, so elevation units are taken to match the
            ' horizontal units.
            Geoprocessor.GdalTools.DEMProcessing(env.DatasetPath(in_raster), env.DatasetPath(out_raster), "slope", If(bPercent, {"-compute_edges", "-p"}, {"-compute_edges"}))
        End Sub
    End Class

    Public Class PointDensity
        Inherits SpatialAnalystTool
        Public Property in_point_features() As Object
        Public Property population_field() As Object
        Public Property out_raster() As Object
        Public Property cell_size() As Object
        Public Property neighborhood() As Object
        Public Property area_unit_scale_factor() As Object

        ''' <summary>
        ''' Points per square meter within the circle ("Circle r Map": radius r in map units) of each cell
        ''' centre, on the environment's extent; the population field NONE counts the points.
        ''' </summary>
        Friend Overrides Sub Run(ByVal env As Geoprocessor.GPEnvironment)
            Dim circle As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(CStr(neighborhood), "^\s*Circle\s+(\S+)\s+Map\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not circle.Success Then Throw New ArgumentException("Only a circle in map units is supported here: " & CStr(neighborhood))
            If Not String.Equals(CStr(population_field), "NONE", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("Only the population field NONE is supported here.")
            If Not String.Equals(CStr(area_unit_scale_factor), "SQUARE_METERS", StringComparison.OrdinalIgnoreCase) Then Throw New ArgumentException("Only SQUARE_METERS is supported here.")
            Dim fCellSize As Double = If(cell_size Is Nothing, env.CellSize(), Convert.ToDouble(cell_size))
            Geoprocessor.GdalTools.PointDensity(env.DatasetPath(in_point_features), env.DatasetPath(out_raster), env.Extent(), fCellSize, Double.Parse(circle.Groups(1).Value))
        End Sub
    End Class

End Namespace
