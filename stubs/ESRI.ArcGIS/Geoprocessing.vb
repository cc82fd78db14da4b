' Stand-in for ArcGIS's geoprocessing (ESRI.ArcGIS.Geoprocessor and the toolbox classes). Not the real
' library: Execute computes nothing. It records the tool, its parameters and the environment as its
' messages and in Geoprocessor.Runs; like ArcGIS it reports an error (severity 2) when an input
' dataset that the tool names does not exist, and every Spatial Analyst tool reports that it is not
' licensed (the Spatial Analyst extension is unavailable here, always).
Imports System.Reflection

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

        Public Function Execute(ByVal process As IGPProcess, ByVal trackCancel As esriSystem.ITrackCancel) As Object
            Dim tool As GPTool = process
            m_runs.Add(New GPRun With {.Tool = process, .Environment = New Dictionary(Of String, Object)(m_environment)})
            m_messages.Add(New KeyValuePair(Of Integer, String)(0, "Executing: " & process.ToolName & " " & String.Join(" ", tool.Parameters.Select(Function(p) p.Key & "=" & Convert.ToString(p.Value)))))
            If process.ToolboxAlias = "sa" Then
                m_messages.Add(New KeyValuePair(Of Integer, String)(2, "ERROR 000824: The tool is not licensed."))
            Else
                For Each param As KeyValuePair(Of String, Object) In tool.Parameters.Where(Function(p) GPTool.IsInput(p.Key))
                    For Each sDataset As String In GPTool.MissingDatasets(param.Value, m_environment)
                        m_messages.Add(New KeyValuePair(Of Integer, String)(2, "ERROR 000732: " & param.Key & ": Dataset " & sDataset & " does not exist or is not supported"))
                    Next
                Next
            End If
            m_messages.Add(New KeyValuePair(Of Integer, String)(If(MaxSeverity = 2, 2, 0), If(MaxSeverity = 2, "Failed to execute (" & process.ToolName & ").", "Succeeded.")))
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

        ''' <summary>The datasets named in a (multi)value that do not exist on disk or in the workspace.</summary>
        Friend Shared Function MissingDatasets(ByVal value As Object, ByVal environment As Dictionary(Of String, Object)) As List(Of String)
            Dim lMissing As New List(Of String)
            If TypeOf value Is String Then
                For Each sPart As String In CStr(value).Split(";"c)
                    Dim sPath As String = sPart.Trim().TrimEnd("#"c).Trim().Trim(""""c)
                    If sPath = "" Then Continue For
                    If environment.ContainsKey("workspace") Then sPath = IO.Path.Combine(CStr(environment("workspace")), sPath)
                    If Not (IO.File.Exists(sPath) OrElse IO.File.Exists(sPath & ".shp") OrElse IO.Directory.Exists(sPath)) Then lMissing.Add(sPart.Trim())
                Next
            ElseIf value Is Nothing Then
                lMissing.Add("(none)")
            End If
            Return lMissing
        End Function
    End Class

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
    End Class

    Public Class GenerateNearTable
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property near_features() As Object
        Public Property out_table() As Object
        Public Property search_radius() As Object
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
    End Class

    Public Class Clip
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property clip_features() As Object
        Public Property out_feature_class() As Object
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
    End Class

    Public Class [Erase]
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property erase_features() As Object
        Public Property out_feature_class() As Object
    End Class

    Public Class Union
        Inherits AnalysisTool
        Public Property in_features() As Object
        Public Property out_feature_class() As Object
        Public Property gaps() As Object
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
    End Class

    Public Class MakeFeatureLayer
        Inherits DataManagementTool
        Public Property in_features() As Object
        Public Property out_layer() As Object
    End Class

    Public Class SelectLayerByAttribute
        Inherits DataManagementTool
        Public Property in_layer_or_view() As Object
        Public Property selection_type() As Object
        Public Property where_clause() As Object
    End Class

    Public Class CalculateField
        Inherits DataManagementTool
        Public Property in_table() As Object
        Public Property field() As Object
        Public Property expression() As Object
        Public Property expression_type() As Object
        Public Property code_block() As Object
    End Class

    Public Class AddField
        Inherits DataManagementTool
        Public Property in_table() As Object
        Public Property field_name() As Object
        Public Property field_type() As Object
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
    End Class

    Public Class Hillshade
        Inherits SpatialAnalystTool
        Public Property in_raster() As Object
        Public Property out_raster() As Object
    End Class

    Public Class Slope
        Inherits SpatialAnalystTool
        Public Property in_raster() As Object
        Public Property out_raster() As Object
        Public Property output_measurement() As Object
    End Class

    Public Class PointDensity
        Inherits SpatialAnalystTool
        Public Property in_point_features() As Object
        Public Property population_field() As Object
        Public Property out_raster() As Object
        Public Property cell_size() As Object
        Public Property neighborhood() As Object
        Public Property area_unit_scale_factor() As Object
    End Class

End Namespace
