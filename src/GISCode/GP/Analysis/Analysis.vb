' Wraps ArcGIS geoprocessing tools in subroutines that check their arguments and then run one tool
' each, synchronously. Each method follows the same sequence: throw on empty or missing inputs,
' build the tool object, create a new Geoprocessor, point its workspace environment at the shared
' WorkspacePath, turn off temporary layers, set map output, clear old messages, execute, and then
' call ProcessGPExceptions on that geoprocessor. On any failure the Catch stores the call's
' arguments in ex.Data, appends the geoprocessor messages through AddGPMessagesToException, and
' rethrows the same exception. The Finally puts AddOutputsToMap back to the value read before it
' was changed. No method returns a value, so the output datasets named by the caller are the only
' results.
Imports System.IO
Imports GCDPluggin.GISCode.GP.WorkspaceManager
Imports GCDPluggin.GISCode.ErrorHandling.Exceptions

Namespace GISCode.GP.Analysis
Public Module Analysis

    ''' <param name="targetFeatures">Target Features</param>
    Public Sub SpatialJoin_Analysis(ByVal targetFeatures As FileInfo, ByVal joinFeatures As FileInfo, ByVal outFeatures As FileInfo, _
                           Optional ByVal joinOperation As String = "JOIN_ONE_TO_ONE", Optional ByVal joinType As Boolean = True)

        ' TypeOf Nothing Is FileInfo evaluates to False, so a null argument goes to the Else
        ' branch and its "Invalid" message. A non-null FileInfo passes only when the file exists
        ' on disk at the time of the call.
        If TypeOf targetFeatures Is FileInfo Then
            If Not targetFeatures.Exists Then
                Throw New Exception("Target Features do not exist.")
            End If
        Else
            Throw New Exception("Invalid target FeatureClass")
        End If

        If TypeOf joinFeatures Is FileInfo Then
            If Not joinFeatures.Exists Then
                Throw New Exception("Join Features do not exist.")
            End If
        Else
            Throw New Exception("Invalid join FeatureClass")
        End If

        ' The output is checked only for null, not for existence, because the tool has not created
        ' it yet.
        If Not TypeOf outFeatures Is FileInfo Then
            Throw New Exception("Invalid out FeatureClass")
        End If

        ' An empty operation is rejected, but any other text is passed through unchecked. The
        ' default is "JOIN_ONE_TO_ONE".
        If String.IsNullOrEmpty(joinOperation) Then
            Throw New Exception("Invalid join operation")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pSpatialJoin As New ESRI.ArcGIS.AnalysisTools.SpatialJoin

        ' The current setting is captured before it is overwritten below, so the Finally can put
        ' it back whether Execute succeeds or throws.
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pSpatialJoin.target_features = targetFeatures.FullName
        pSpatialJoin.join_features = joinFeatures.FullName
        pSpatialJoin.out_feature_class = outFeatures.FullName
        pSpatialJoin.join_operation = joinOperation
        ' CStr turns the Boolean into the text "True" or "False". With the default True, the tool
        ' receives "True".
        pSpatialJoin.join_type = CStr(joinType)


        ' Setting the workspace environment lets dataset names given without a folder resolve
        ' inside WorkspacePath, which comes from the imported WorkspaceManager.
        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        ' Clearing first means the messages attached to a later exception come only from this run
        ' and not from earlier ones.
        pGP.ClearMessages()

        Try
            pGP.Execute(pSpatialJoin, Nothing)
            ' ProcessGPExceptions inspects the same geoprocessor after Execute returns. Any
            ' exception it raises passes through the Catch below, just like an exception from
            ' Execute itself.
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ' The keys and values record exactly what the tool was given. Anyone handling the
            ' rethrown exception can read them from ex.Data.
            ex.Data.Add("targetfeatures", targetFeatures.FullName)
            ex.Data.Add("joinfeatures", joinFeatures.FullName)
            ex.Data.Add("outfeatures", outFeatures.FullName)
            ex.Data.Add("joinoperation", joinOperation)
            ex.Data.Add("jointype", joinType.ToString())
            AddGPMessagesToException(ex, pGP)
            ' A bare Throw rethrows the caught exception with its original stack trace, now
            ' carrying the added Data entries.
            Throw
        Finally
            ' This runs on both success and failure, so no call leaves AddOutputsToMap in the
            ' False state set above.
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' All six settings arrive as strings and go to the tool unparsed. Distances, areas and option
    ''' keywords are therefore never range-checked here; only empty text is refused.
    ''' </summary>
    Public Sub AggregatePolygons(ByVal inFeatures As String, _
                           ByVal outFeatures As String, _
                           ByVal aggregationDistance As String, _
                           ByVal minArea As String, _
                           ByVal minHoleSize As String, _
                           ByVal orthogonality As String)

        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("Invalid or null input features")
        End If

        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("Invalid or null output features")
        End If

        If String.IsNullOrEmpty(aggregationDistance) Then
            Throw New Exception("Invalid or null aggregation distance")
        End If

        If String.IsNullOrEmpty(minArea) Then
            Throw New Exception("Invalid or null minimum area")
        End If

        If String.IsNullOrEmpty(minHoleSize) Then
            Throw New Exception("Invalid or null minimum hole size")
        End If

        If String.IsNullOrEmpty(orthogonality) Then
            Throw New Exception("Invalid or null orthogonality option")
        End If

        ' The tool object is filled before the geoprocessor is created. This order is harmless
        ' because nothing runs until Execute.
        Dim pAggPoly As New ESRI.ArcGIS.CartographyTools.AggregatePolygons
        pAggPoly.in_features = inFeatures
        pAggPoly.out_feature_class = outFeatures
        pAggPoly.aggregation_distance = aggregationDistance
        pAggPoly.minimum_area = minArea
        pAggPoly.minimum_hole_size = minHoleSize
        pAggPoly.orthogonality_option = orthogonality
        ' The optional output table is set to Nothing, so the tool is not given a table path by
        ' this code.
        pAggPoly.out_table = Nothing

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim addToMap As Boolean = pGP.AddOutputsToMap


        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pAggPoly, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("in_features", inFeatures)
            ex.Data.Add("out_features", outFeatures)
            ex.Data.Add("aggregation_distance", aggregationDistance)
            ex.Data.Add("minimum_area", minArea)
            ex.Data.Add("minimum_hole_size", minHoleSize)
            ex.Data.Add("orthogonality_option", orthogonality)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try

        ' This cleanup runs only after a successful run, because the Catch rethrows before
        ' reaching it. If out_table holds a path at that point, the file and its companion ".xml"
        ' file are deleted. File.Delete does not throw when a file is missing.
        If Not String.IsNullOrEmpty(pAggPoly.out_table) Then
            File.Delete(pAggPoly.out_table)
            File.Delete(pAggPoly.out_table & ".xml")
        End If
    End Sub

    ''' <param name="inFeatures">Input Features</param>
    ''' <param name="nearFeatures">Near Features</param>
    ''' <param name="outTable">Out Table</param>
    ''' <param name="searchRadius">Search Radius</param>
    Public Sub NearTable(ByVal inFeatures As FileInfo, ByVal nearFeatures As FileInfo, _
                            ByVal outTable As String, _
                            Optional ByVal searchRadius As String = "50", _
                            Optional ByVal location As Boolean = False, _
                            Optional ByVal angle As Boolean = False, _
                            Optional ByVal closest As Boolean = True, _
                            Optional ByVal count As Long = 3)

        ' As in SpatialJoin_Analysis, a null FileInfo fails the TypeOf test and gets the "Invalid"
        ' message, while a missing file gets "do not exist".
        If TypeOf inFeatures Is FileInfo Then
            If Not inFeatures.Exists Then
                Throw New Exception("Input features do not exist.")
            End If
        Else
            Throw New Exception("Invalid input FeatureClass")
        End If

        If TypeOf nearFeatures Is FileInfo Then
            If Not nearFeatures.Exists Then
                Throw New Exception("Near features do not exist.")
            End If
        Else
            Throw New Exception("Invalid near FeatureClass")
        End If

        ' The output table only has to be a non-empty name. It is not checked for existence
        ' because the tool writes it.
        If String.IsNullOrEmpty(outTable) Then
            Throw New Exception("outtable is null or empty string.")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pGenerateNearTable As New ESRI.ArcGIS.AnalysisTools.GenerateNearTable

        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pGenerateNearTable.in_features = inFeatures.FullName
        pGenerateNearTable.near_features = nearFeatures.FullName
        pGenerateNearTable.out_table = outTable
        ' The radius is plain text and is not parsed. The default "50" is passed exactly as
        ' written.
        pGenerateNearTable.search_radius = searchRadius
        ' CStr turns each Boolean into the text "True" or "False", and that text is what the tool
        ' receives.
        pGenerateNearTable.location = CStr(location)
        pGenerateNearTable.angle = CStr(angle)
        pGenerateNearTable.closest = CStr(closest)
        ' CInt converts the Long count to Integer and throws OverflowException if it is beyond the
        ' Integer range. That happens before the Try, so no Data entries are added. The default is
        ' 3.
        pGenerateNearTable.closest_count = CInt(count)

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pGenerateNearTable, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ' Only four of the eight arguments are recorded. The location, angle, closest and
            ' count settings do not appear in ex.Data.
            ex.Data.Add("in_features", inFeatures.FullName)
            ex.Data.Add("near_features", nearFeatures.FullName)
            ex.Data.Add("out_table", outTable)
            ex.Data.Add("search_radius", searchRadius)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' The case field defaults to "NEAR_DIST", the distance field GenerateNearTable writes, so a
    ''' table produced by NearTable can be summarised per distance without naming the field.
    ''' </summary>
    Public Sub SummaryStats(ByVal inTable As String, ByVal outTable As String, ByVal fieldCalcs As String, Optional ByVal caseField As String = "NEAR_DIST")

        If String.IsNullOrEmpty(inTable) Then
            Throw New Exception("intable is null or empty string.")
        End If

        If String.IsNullOrEmpty(outTable) Then
            Throw New Exception("outtable is null or empty string.")
        End If

        ' The statistics specification is required but is passed to the tool verbatim, so its
        ' format is checked only by the tool itself.
        If String.IsNullOrEmpty(fieldCalcs) Then
            Throw New Exception("fieldcalcs is null or empty string.")
        End If

        If String.IsNullOrEmpty(caseField) Then
            Throw New Exception("casefield is null or empty string.")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pStatistics As New ESRI.ArcGIS.AnalysisTools.Statistics

        Dim addToMap As Boolean = pGP.AddOutputsToMap
        ' The input and output tables are plain strings. Neither is checked for existence, unlike
        ' the FileInfo inputs of NearTable.
        pStatistics.in_table = inTable
        pStatistics.out_table = outTable
        pStatistics.statistics_fields = fieldCalcs
        pStatistics.case_field = caseField

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pStatistics, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("in_table", inTable)
            ex.Data.Add("out_table", outTable)
            ex.Data.Add("fieldcalcs", fieldCalcs)
            ex.Data.Add("case_field", caseField)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' This overload takes the buffer distance as a Double and all options as required strings.
    ''' Each string must be non-empty before the tool is built.
    ''' </summary>
    Public Sub Buffer(ByVal sFolder As String, _
                            ByVal bufferDistance As Double, _
                            ByVal inFeatures As String, _
                            ByVal outFC As String, _
                            ByVal lineSide As String, _
                            ByVal lineEndType As String, _
                            ByVal dissolve As String)
        If String.IsNullOrEmpty(sFolder) Then
            Throw New Exception("sFolder is null or empty string.")
        End If
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("in_features is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFC) Then
            Throw New Exception("out_feature_class is null or empty string.")
        End If
        If String.IsNullOrEmpty(lineSide) Then
            Throw New Exception("line_side is null or empty string.")
        End If
        If String.IsNullOrEmpty(lineEndType) Then
            Throw New Exception("line_end_type is null or empty string.")
        End If
        If String.IsNullOrEmpty(dissolve) Then
            Throw New Exception("dissolve_option is null or empty string.")
        End If
        ' Only negative distances are rejected, so 0.0 passes here. The other Buffer overload
        ' rejects 0.
        If bufferDistance < 0 Then
            Throw New Exception("bufferDistance is less than zero.")
        End If

        Dim bufferTool As New ESRI.ArcGIS.AnalysisTools.Buffer
        bufferTool.in_features = inFeatures
        bufferTool.out_feature_class = outFC
        ' The Double is assigned directly as the distance. The tool applies it in its own linear
        ' units because no unit text is attached.
        bufferTool.buffer_distance_or_field = bufferDistance
        bufferTool.line_side = lineSide
        bufferTool.line_end_type = lineEndType
        bufferTool.dissolve_option = dissolve

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim addToMap As Boolean = pGP.AddOutputsToMap

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(bufferTool, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("in_features", inFeatures)
            ex.Data.Add("out_feature_class", outFC)
            ' ToString formats the distance with the current culture, so 2.5 may be recorded as
            ' "2,5" on some systems.
            ex.Data.Add("bufferDistance", bufferDistance.ToString)
            ex.Data.Add("line_side", lineSide)
            ex.Data.Add("line_end_type", lineEndType)
            ex.Data.Add("dissolve_option", dissolve)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try

    End Sub

    ''' <summary>
    ''' The tolerance must be zero or more, and every text option must be non-empty. The output name
    ''' is joined to sFolder rather than resolved through the workspace alone.
    ''' </summary>
    Public Sub SmoothPolygon(ByVal sFolder As String, _
                            ByVal smoothTolerance As Double, _
                            ByVal inFeatures As String, _
                            ByVal outFC As String, _
                            ByVal algorithm As String, _
                            ByVal endPointOption As String, _
                            ByVal errorOption As String)
        If String.IsNullOrEmpty(sFolder) Then
            Throw New Exception("sFolder is null or empty string.")
        End If
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("in_features is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFC) Then
            Throw New Exception("out_feature_class is null or empty string.")
        End If
        If String.IsNullOrEmpty(algorithm) Then
            Throw New Exception("algorithm is null or empty string.")
        End If
        If String.IsNullOrEmpty(endPointOption) Then
            Throw New Exception("endpoint_option is null or empty string.")
        End If
        If String.IsNullOrEmpty(errorOption) Then
            Throw New Exception("error_option is null or empty string.")
        End If
        If smoothTolerance < 0 Then
            Throw New Exception("smoothTolerance is less than zero.")
        End If

        Dim smoothPolyTool As New ESRI.ArcGIS.CartographyTools.SmoothPolygon
        smoothPolyTool.in_features = inFeatures
        ' Path.Combine joins folder and name. For example, "out" with "s.shp" gives "out\s.shp".
        ' If outFC is already a rooted path, Path.Combine returns outFC unchanged.
        smoothPolyTool.out_feature_class = IO.Path.Combine(sFolder, outFC)
        smoothPolyTool.algorithm = algorithm
        smoothPolyTool.tolerance = smoothTolerance
        smoothPolyTool.endpoint_option = endPointOption
        smoothPolyTool.error_option = errorOption

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim addToMap As Boolean = pGP.AddOutputsToMap

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        ' Unlike the other methods in this module, this one turns AddOutputsToMap on, so a
        ' successful smoothed result is added to the map. The Finally still restores the earlier
        ' value.
        pGP.AddOutputsToMap = True
        pGP.ClearMessages()

        Try
            pGP.Execute(smoothPolyTool, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("in_features", inFeatures)
            ' The recorded output is outFC as passed, not the combined folder path the tool
            ' actually received.
            ex.Data.Add("out_feature_class", outFC)
            ex.Data.Add("algorithm", algorithm)
            ex.Data.Add("smoothTolerance", smoothTolerance.ToString)
            ex.Data.Add("endpoint_option", endPointOption)
            ex.Data.Add("error_option", errorOption)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' The input is a VectorDataSource, not a path string. Its FeatureClass goes to the tool, and
    ''' its FullPath is used when recording a failure.
    ''' </summary>
    Public Sub Dissolve(ByVal gInFeatures As GISDataStructures.VectorDataSource, ByVal outFeatures As String)
        Dim addToMap As Boolean
        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor

        addToMap = pGP.AddOutputsToMap

        ' The argument checks sit inside the Try here, unlike the other methods. A failed check on
        ' the output name therefore also passes through the Catch and gets Data entries and
        ' geoprocessor messages before it is rethrown.
        Try
            If Not TypeOf gInFeatures Is GISDataStructures.VectorDataSource Then
                Throw New ArgumentException("inFeatures is null or empty string.", "pFCInFeatures")
            Else
                ' Exists is asked of the data source itself, so a source that has been deleted
                ' since it was wrapped is refused before the tool runs.
                If Not gInFeatures.Exists Then
                    Throw New ArgumentException("input feature class does not exist")
                End If
            End If
            If String.IsNullOrEmpty(outFeatures) Then
                Throw New ArgumentNullException("outFeatures", "outFeatures is null or empty string.")
            End If

            'Create Dissolve object and callGP tool

            Dim pDissolve As New ESRI.ArcGIS.DataManagementTools.Dissolve
            ' Only input and output are set, so the tool's own defaults decide dissolve fields and
            ' the other options.
            pDissolve.in_features = gInFeatures.FeatureClass
            pDissolve.out_feature_class = outFeatures

            pGP.SetEnvironmentValue("workspace", WorkspacePath)
            pGP.TemporaryMapLayers = False
            pGP.AddOutputsToMap = False
            pGP.ClearMessages()
            pGP.Execute(pDissolve, Nothing)

            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("in Features", gInFeatures.FullPath)
            ex.Data.Add("out Features", outFeatures)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' All three arguments are names or paths. They must be non-empty but are not checked for
    ''' existence; the tool reports missing data through its messages.
    ''' </summary>
    Public Sub Clip_analysis(ByVal inFeatures As String, ByVal clipFeatures As String, ByVal outFeatures As String)

        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("sInFeatures is null or empty string.")
        End If


        If String.IsNullOrEmpty(clipFeatures) Then
            Throw New Exception("sClipFeatures is null or empty string.")
        End If

        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("sOutFeatures is null or empty string.")
        End If

        Dim addToMap As Boolean
        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pClip As New ESRI.ArcGIS.AnalysisTools.Clip

        addToMap = pGP.AddOutputsToMap

        ' The input features are cut by the clip features, and the result is written to
        ' outFeatures.
        pClip.in_features = inFeatures
        pClip.clip_features = clipFeatures
        pClip.out_feature_class = outFeatures

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()
        Try
            pGP.Execute(pClip, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("sInFeatures", inFeatures)
            ex.Data.Add("sClipFeatures", clipFeatures)
            ex.Data.Add("sOutFeatures", outFeatures)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' This overload leaves fields_to_copy unset, so the tool applies its own default for which
    ''' attributes the polygons receive.
    ''' </summary>
    Public Sub Thiessen(ByVal inFeatures As String, ByVal outFeatures As String)
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("Invalid or null input features")
        End If

        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("Invalid or null output features")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pCreateThiessen As New ESRI.ArcGIS.AnalysisTools.CreateThiessenPolygons
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        ' The workspace and tool properties are set before the Try, while the other environment
        ' settings are made inside it. The earlier steps therefore do not go through the Catch.
        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pCreateThiessen.in_features = inFeatures
        pCreateThiessen.out_feature_class = outFeatures

        Try
            pGP.TemporaryMapLayers = False
            pGP.AddOutputsToMap = False
            pGP.ClearMessages()
            pGP.Execute(pCreateThiessen, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("sInFeatures", inFeatures)
            ex.Data.Add("sOutFeatures", outFeatures)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    Public Sub Thiessen(ByVal inFeatures As String, ByVal outFeatures As String, ByVal fields_to_copy As ThiessenFieldsToCopyEnum)
        'http://help.arcgis.com/en/arcgisdesktop/10.0/help/index.html#/Create_Thiessen_Polygons/001700000032000000/
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("Invalid or null input features")
        End If

        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("Invalid or null output features")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pCreateThiessen As New ESRI.ArcGIS.AnalysisTools.CreateThiessenPolygons
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pCreateThiessen.in_features = inFeatures
        pCreateThiessen.out_feature_class = outFeatures
        ' ToString on the enum gives the member's name, and that name is the text the tool
        ' receives as its fields-to-copy keyword.
        pCreateThiessen.fields_to_copy = fields_to_copy.ToString

        Try
            pGP.TemporaryMapLayers = False
            pGP.AddOutputsToMap = False
            pGP.ClearMessages()
            pGP.Execute(pCreateThiessen, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("sInFeatures", inFeatures)
            ex.Data.Add("sOutFeatures", outFeatures)
            ' The enum value itself is stored in Data, not its string name as sent to the tool.
            ex.Data.Add("fields_to_copy", fields_to_copy)
            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' The defaults "FULL", "ROUND" and "NONE" are passed through unchanged when omitted, so a call
    ''' with only names and a distance buffers both sides with round ends and no dissolving.
    ''' </summary>
    Public Sub Buffer(ByVal inFeatures As String, ByVal outFeatures As String, ByVal distance As Double, _
                      Optional ByVal lineSide As String = "FULL", Optional ByVal lineEndType As String = "ROUND", _
                      Optional ByVal dissolve As String = "NONE")
        'verify input and output features are not missing or null
        'distance is greater than zero
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("inFeatures is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("outFeatures is null or empty string.")
        End If
        ' Zero is rejected here as well as negatives. For example, 0.0 throws, while the sFolder
        ' overload accepts it.
        If distance <= 0 Then
            Throw New Exception("distance is less than zero.")
        End If

        'create geoprocessor object
        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        'create buffer object
        Dim pBuff As New ESRI.ArcGIS.AnalysisTools.Buffer
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pBuff.in_features = inFeatures
        pBuff.out_feature_class = outFeatures
        ' The Double goes straight into the distance-or-field parameter, so this overload always
        ' buffers by a fixed distance rather than by a field.
        pBuff.buffer_distance_or_field = distance
        pBuff.line_side = lineSide
        pBuff.line_end_type = lineEndType
        pBuff.dissolve_option = dissolve

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pBuff, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("inFeatures", inFeatures)
            ex.Data.Add("outFeatures", outFeatures)
            ' Only the names and the distance are recorded. The line side, end type and dissolve
            ' options are not added to Data.
            ex.Data.Add("distance", distance.ToString)

            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' The input is a single string given to the tool as-is, so a caller intersecting several
    ''' layers must supply them already joined in the tool's list syntax.
    ''' </summary>
    Public Sub Intersect(ByVal inFeatures As String, ByVal outFeatures As String)
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("inFeatures is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("outFeatures is null or empty string.")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pIntersect As New ESRI.ArcGIS.AnalysisTools.Intersect
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pIntersect.in_features = inFeatures
        pIntersect.out_feature_class = outFeatures
        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pIntersect, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("inFeatures", inFeatures)
            ex.Data.Add("outFeatures", outFeatures)
            AddGPMessagesToException(ex, pGP)

            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' The erase features are the areas removed from the input features; what remains is written to
    ''' outFeatures.
    ''' </summary>
    Public Sub Erase_analysis(ByVal inFeatures As String, ByVal eraseFeatures As String, ByVal outFeatures As String)
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("inFeatures is null or empty string.")
        End If
        If String.IsNullOrEmpty(eraseFeatures) Then
            Throw New Exception("eraseFeatures is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("outFeatures is null or empty string.")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pErase As New ESRI.ArcGIS.AnalysisTools.Erase
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        pErase.in_features = inFeatures
        pErase.out_feature_class = outFeatures
        ' Which of the two names is the input and which is the eraser matters, since the tool
        ' removes erase_features from in_features and not the other way round.
        pErase.erase_features = eraseFeatures

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pErase, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("inFeatures", inFeatures)
            ex.Data.Add("eraseFeatures", eraseFeatures)
            ex.Data.Add("outFeatures", outFeatures)

            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' Two separately named inputs are combined into one list string before the tool runs.
    ''' </summary>
    Public Sub Union(ByVal inFeatures1 As String, ByVal inFeatures2 As String, ByVal outFeatures As String)
        If String.IsNullOrEmpty(inFeatures1) Then
            Throw New Exception("inFeatures1 is null or empty string.")
        End If
        If String.IsNullOrEmpty(inFeatures2) Then
            Throw New Exception("inFeatures2 is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("outFeatures is null or empty string.")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pUnion As New ESRI.ArcGIS.AnalysisTools.Union
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        ' For inputs "a.shp" and "b.shp" this gives "a.shp #; b.shp". The semicolon separates list
        ' entries, and "#" is the geoprocessing placeholder for an omitted value after the first
        ' entry.
        pUnion.in_features = inFeatures1 & " #; " & inFeatures2
        pUnion.out_feature_class = outFeatures
        ' Both Union overloads fix the gaps option to "NO_GAPS". Callers cannot choose it.
        pUnion.gaps = "NO_GAPS"

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pUnion, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("inFeatures", inFeatures1)
            ex.Data.Add("inFeatures2", inFeatures2)
            ex.Data.Add("outFeatures", outFeatures)

            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub

    ''' <summary>
    ''' This overload takes the whole input list as one string, already formatted by the caller. It
    ''' must be non-empty, even though the error message names inFeatures1.
    ''' </summary>
    Public Sub Union(ByVal inFeatures As String, ByVal outFeatures As String)
        If String.IsNullOrEmpty(inFeatures) Then
            Throw New Exception("inFeatures1 is null or empty string.")
        End If
        If String.IsNullOrEmpty(outFeatures) Then
            Throw New Exception("outFeatures is null or empty string.")
        End If

        Dim pGP As New ESRI.ArcGIS.Geoprocessor.Geoprocessor
        Dim pUnion As New ESRI.ArcGIS.AnalysisTools.Union
        Dim addToMap As Boolean = pGP.AddOutputsToMap
        ' The text is assigned verbatim, so any separators or placeholders must already be in the
        ' caller's string.
        pUnion.in_features = inFeatures
        pUnion.out_feature_class = outFeatures
        pUnion.gaps = "NO_GAPS"

        pGP.SetEnvironmentValue("workspace", WorkspacePath)
        pGP.TemporaryMapLayers = False
        pGP.AddOutputsToMap = False
        pGP.ClearMessages()

        Try
            pGP.Execute(pUnion, Nothing)
            ProcessGPExceptions(pGP)
        Catch ex As Exception
            ex.Data.Add("inFeatures", inFeatures)
            ex.Data.Add("outFeatures", outFeatures)

            AddGPMessagesToException(ex, pGP)
            Throw
        Finally
            pGP.AddOutputsToMap = addToMap
        End Try
    End Sub
End Module
End Namespace
