' Holds a project's data as one typed DataSet: eleven tables (projects, DEM surveys, associated
' and error surfaces, DoD results, water surfaces, reservoirs and their property tables), each
' reached through its own read-only typed property. The deserialization constructor,
' ReadXmlSerializable and Clone each finish by calling InitVars. InitVars binds the typed table
' and relation fields to whatever the underlying collections hold under the expected names. A
' table missing from the loaded schema leaves its field and property as Nothing, so callers must
' check before use. For XML serialization, the schema goes out through GetSchemaSerializable and
' comes back through the mode check in ReadXmlSerializable.
Imports ESRI.ArcGIS.Geoprocessing
Imports ESRI.ArcGIS.ArcMapUI
Imports ESRI.ArcGIS.DataSourcesRaster
Imports ESRI.ArcGIS.DataSourcesFile
Imports Microsoft.Win32
Imports BaseGCD
Imports ESRI.ArcGIS.Catalog
Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.DataManagementTools
Imports ESRI.ArcGIS.GeoAnalyst
Imports ESRI.ArcGIS.Geodatabase
Imports System.IO
Imports ESRI.ArcGIS.Geometry
Imports System.Xml

<Global.System.Serializable(),
 Global.System.ComponentModel.DesignerCategory("code"),
 Global.System.ComponentModel.ToolboxItem(True),
 Global.System.Xml.Serialization.XmlSchemaProvider("GetTypedDataSetSchema"),
 Global.System.Xml.Serialization.XmlRoot("ProjectDS"),
 Global.System.ComponentModel.Design.HelpKeyword("vs.data.DataSet")>
Partial Public Class ProjectDS
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Kept locally because the base property is overridden. It defaults to IncludeSchema, so
    ''' serialized output carries the schema unless a caller changes it, and Clone copies it onto
    ''' the copy.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds a fresh instance. InitClass runs between BeginInit and EndInit so the schema is built
    ''' as one initialization. SchemaChanged is then hooked to both the table and relation
    ''' collections, so it is told of later additions or removals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        ' One handler instance serves both collections; the deserialization constructor attaches
        ' the same handler the same way at its end.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Passing False to the base stops it from building the schema out of the XML form itself; this
    ''' constructor does that below, while binary data is restored by the base.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' In binary form the tables already exist when the base returns, so only the typed fields
        ' are bound. InitVars(False) skips each table's own InitVars, and the handlers are hooked
        ' before the early return.
        If Me.IsBinarySerialized(info, context) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML form stores the schema as a string under the "XmlSchema" key, and both branches
        ' below parse it.
        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(String)))
        ' With IncludeSchema the schema is first read into a plain DataSet, and each known table
        ' name gets a typed table built from it and added here before the merge. Order matters:
        ' Merge matches tables by name, so it fills out the typed tables instead of adding plain
        ' ones, which would make the casts in InitVars throw.
        If Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' Each of the eleven names is checked on its own. For example, a schema holding only
            ' Project and DEMSurvey adds those two typed tables and skips the other nine, whose
            ' fields InitVars then sets to Nothing.
            If ds.Tables("Project") IsNot Nothing Then
                MyBase.Tables.Add(New ProjectDataTable(ds.Tables("Project")))
            End If
            If ds.Tables("DEMSurvey") IsNot Nothing Then
                MyBase.Tables.Add(New DEMSurveyDataTable(ds.Tables("DEMSurvey")))
            End If
            If ds.Tables("AssociatedSurface") IsNot Nothing Then
                MyBase.Tables.Add(New AssociatedSurfaceDataTable(ds.Tables("AssociatedSurface")))
            End If
            If ds.Tables("ErrorSurface") IsNot Nothing Then
                MyBase.Tables.Add(New ErrorSurfaceDataTable(ds.Tables("ErrorSurface")))
            End If
            If ds.Tables("MultiErrorProperties") IsNot Nothing Then
                MyBase.Tables.Add(New MultiErrorPropertiesDataTable(ds.Tables("MultiErrorProperties")))
            End If
            If ds.Tables("FISInputs") IsNot Nothing Then
                MyBase.Tables.Add(New FISInputsDataTable(ds.Tables("FISInputs")))
            End If
            If ds.Tables("DoDTable") IsNot Nothing Then
                MyBase.Tables.Add(New DoDTableDataTable(ds.Tables("DoDTable")))
            End If
            If ds.Tables("UncertaintyProperties") IsNot Nothing Then
                MyBase.Tables.Add(New UncertaintyPropertiesDataTable(ds.Tables("UncertaintyProperties")))
            End If
            If ds.Tables("WaterSurfaces") IsNot Nothing Then
                MyBase.Tables.Add(New WaterSurfacesDataTable(ds.Tables("WaterSurfaces")))
            End If
            If ds.Tables("ReservoirAnalysis") IsNot Nothing Then
                MyBase.Tables.Add(New ReservoirAnalysisDataTable(ds.Tables("ReservoirAnalysis")))
            End If
            If ds.Tables("Reservoir") IsNot Nothing Then
                MyBase.Tables.Add(New ReservoirDataTable(ds.Tables("Reservoir")))
            End If
            ' Set-level settings are copied from the parsed schema before merging so this set
            ' matches it; EnforceConstraints decides whether constraints are checked as data
            ' arrives.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.[Namespace] = ds.[Namespace]
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add brings in relations,
            ' constraints and any table not named above. Such extra tables stay plain DataTables
            ' and have no typed property.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            ' Rebinds the typed fields to the tables just added and, through the default argument
            ' True, calls each present table's own InitVars.
            Me.InitVars()
        Else
            ' In ExcludeSchema mode the schema string is read straight into this instance instead
            ' of through a separate copy.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Rows are loaded only after the schema is in place in either branch, so each row finds
        ' its table.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table additions made above do not raise
        ' SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Each typed table property returns the field set by InitVars. It is Nothing when the loaded
    ''' schema lacked that table name, as after reading XML that omits it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Project() As ProjectDataTable
        Get
            Return Me.tableProject
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property DEMSurvey() As DEMSurveyDataTable
        Get
            Return Me.tableDEMSurvey
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AssociatedSurface() As AssociatedSurfaceDataTable
        Get
            Return Me.tableAssociatedSurface
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ErrorSurface() As ErrorSurfaceDataTable
        Get
            Return Me.tableErrorSurface
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property MultiErrorProperties() As MultiErrorPropertiesDataTable
        Get
            Return Me.tableMultiErrorProperties
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property FISInputs() As FISInputsDataTable
        Get
            Return Me.tableFISInputs
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property DoDTable() As DoDTableDataTable
        Get
            Return Me.tableDoDTable
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property UncertaintyProperties() As UncertaintyPropertiesDataTable
        Get
            Return Me.tableUncertaintyProperties
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WaterSurfaces() As WaterSurfacesDataTable
        Get
            Return Me.tableWaterSurfaces
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ReservoirAnalysis() As ReservoirAnalysisDataTable
        Get
            Return Me.tableReservoirAnalysis
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(False),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Reservoir() As ReservoirDataTable
        Get
            Return Me.tableReservoir
        End Get
    End Property

    ''' <summary>
    ''' The value lives in the field above; the deserialization paths read the mode from the
    ''' incoming data rather than from this property.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.Browsable(True),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    ''' <summary>
    ''' Tables and Relations are shadowed only to hide them from designer serialization. Both return
    ''' the base collections unchanged, so typed and untyped access see the same tables.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' Called by the base DataSet when the typed schema must be built on an existing instance. It
    ''' repeats the constructor's BeginInit, InitClass, EndInit sequence but does not hook the
    ''' change handlers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' The base Clone copies the schema but not this class's own state. So the copy's typed fields
    ''' are rebound to the tables in its own collections, and the schema serialization mode is
    ''' carried over by hand.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As ProjectDS = CType(MyBase.Clone(), ProjectDS)
        ' Without this step the clone's typed properties could point at tables that are not in its
        ' Tables collection.
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False for both tables and relations keeps designer code serialization from
    ''' persisting these collections; the constructor rebuilds them instead.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Reads this set from XML. With an inline schema, Reset empties the set first; the whole
    ''' document is then read into a plain DataSet and rewrapped in typed tables as in the
    ''' deserialization constructor. The table additions must precede Merge for the same reason.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Unlike the constructor, which parses only the schema string, ReadXml here takes
            ' schema and rows together, so the Merge below also copies the data.
            ds.ReadXml(reader)
            If ds.Tables("Project") IsNot Nothing Then
                MyBase.Tables.Add(New ProjectDataTable(ds.Tables("Project")))
            End If
            If ds.Tables("DEMSurvey") IsNot Nothing Then
                MyBase.Tables.Add(New DEMSurveyDataTable(ds.Tables("DEMSurvey")))
            End If
            If ds.Tables("AssociatedSurface") IsNot Nothing Then
                MyBase.Tables.Add(New AssociatedSurfaceDataTable(ds.Tables("AssociatedSurface")))
            End If
            If ds.Tables("ErrorSurface") IsNot Nothing Then
                MyBase.Tables.Add(New ErrorSurfaceDataTable(ds.Tables("ErrorSurface")))
            End If
            If ds.Tables("MultiErrorProperties") IsNot Nothing Then
                MyBase.Tables.Add(New MultiErrorPropertiesDataTable(ds.Tables("MultiErrorProperties")))
            End If
            If ds.Tables("FISInputs") IsNot Nothing Then
                MyBase.Tables.Add(New FISInputsDataTable(ds.Tables("FISInputs")))
            End If
            If ds.Tables("DoDTable") IsNot Nothing Then
                MyBase.Tables.Add(New DoDTableDataTable(ds.Tables("DoDTable")))
            End If
            If ds.Tables("UncertaintyProperties") IsNot Nothing Then
                MyBase.Tables.Add(New UncertaintyPropertiesDataTable(ds.Tables("UncertaintyProperties")))
            End If
            If ds.Tables("WaterSurfaces") IsNot Nothing Then
                MyBase.Tables.Add(New WaterSurfacesDataTable(ds.Tables("WaterSurfaces")))
            End If
            If ds.Tables("ReservoirAnalysis") IsNot Nothing Then
                MyBase.Tables.Add(New ReservoirAnalysisDataTable(ds.Tables("ReservoirAnalysis")))
            End If
            If ds.Tables("Reservoir") IsNot Nothing Then
                MyBase.Tables.Add(New ReservoirDataTable(ds.Tables("Reservoir")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.[Namespace] = ds.[Namespace]
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge copies the rows into the typed tables added above; with preserveChanges False,
            ' incoming values replace any already present.
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            ' Without an inline schema the XML is read against the schema this instance already
            ' has, so only the fields need rebinding afterwards.
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Supplies the schema for XML serialization by writing this set's schema into memory and
    ''' parsing it back as an XmlSchema object.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        ' A Nothing encoding makes the writer fall back to its default, UTF-8, which the reader
        ' below reads without further settings.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Writing leaves the position at the end of the stream. For a 4,000-byte schema the reader
        ' would start at byte 4,000 and find nothing, so the stream is rewound to 0 first.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Default overload: rebinds every field and also calls each present table's InitVars.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    ''' <summary>
    ''' Looks up each table by name and casts it to its typed class. A missing name yields Nothing,
    ''' which casts to Nothing, while a plain DataTable under a known name would throw
    ''' InvalidCastException. Within this file, only the binary deserialization path passes False.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode(),
     Global.System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableProject = CType(MyBase.Tables("Project"), ProjectDataTable)
        ' AndAlso does two jobs here: it skips the table call when initTable is False, and it
        ' guards against a missing table that would otherwise raise a NullReferenceException.
        If initTable AndAlso Me.tableProject IsNot Nothing Then
            Me.tableProject.InitVars()
        End If
        Me.tableDEMSurvey = CType(MyBase.Tables("DEMSurvey"), DEMSurveyDataTable)
        If initTable AndAlso Me.tableDEMSurvey IsNot Nothing Then
            Me.tableDEMSurvey.InitVars()
        End If
        Me.tableAssociatedSurface = CType(MyBase.Tables("AssociatedSurface"), AssociatedSurfaceDataTable)
        If initTable AndAlso Me.tableAssociatedSurface IsNot Nothing Then
            Me.tableAssociatedSurface.InitVars()
        End If
        Me.tableErrorSurface = CType(MyBase.Tables("ErrorSurface"), ErrorSurfaceDataTable)
        If initTable AndAlso Me.tableErrorSurface IsNot Nothing Then
            Me.tableErrorSurface.InitVars()
        End If
        Me.tableMultiErrorProperties = CType(MyBase.Tables("MultiErrorProperties"), MultiErrorPropertiesDataTable)
        If initTable AndAlso Me.tableMultiErrorProperties IsNot Nothing Then
            Me.tableMultiErrorProperties.InitVars()
        End If
        Me.tableFISInputs = CType(MyBase.Tables("FISInputs"), FISInputsDataTable)
        If initTable AndAlso Me.tableFISInputs IsNot Nothing Then
            Me.tableFISInputs.InitVars()
        End If
        Me.tableDoDTable = CType(MyBase.Tables("DoDTable"), DoDTableDataTable)
        If initTable AndAlso Me.tableDoDTable IsNot Nothing Then
            Me.tableDoDTable.InitVars()
        End If
        Me.tableUncertaintyProperties = CType(MyBase.Tables("UncertaintyProperties"), UncertaintyPropertiesDataTable)
        If initTable AndAlso Me.tableUncertaintyProperties IsNot Nothing Then
            Me.tableUncertaintyProperties.InitVars()
        End If
        Me.tableWaterSurfaces = CType(MyBase.Tables("WaterSurfaces"), WaterSurfacesDataTable)
        If initTable AndAlso Me.tableWaterSurfaces IsNot Nothing Then
            Me.tableWaterSurfaces.InitVars()
        End If
        Me.tableReservoirAnalysis = CType(MyBase.Tables("ReservoirAnalysis"), ReservoirAnalysisDataTable)
        If initTable AndAlso Me.tableReservoirAnalysis IsNot Nothing Then
            Me.tableReservoirAnalysis.InitVars()
        End If
        Me.tableReservoir = CType(MyBase.Tables("Reservoir"), ReservoirDataTable)
        If initTable AndAlso Me.tableReservoir IsNot Nothing Then
            Me.tableReservoir.InitVars()
        End If
        ' Relations are bound after all tables and by name alone; a relation absent from the
        ' schema leaves its field Nothing. Names such as DEMSurvey_ErrorTable and
        ' FK_ErrorTable_Reservoir are used as they stand, and Reservoir appears in four relation
        ' names, with WaterSurfaces, DEMSurvey, ErrorTable and ReservoirAnalysis.
        Me.relationFK_Project_DEMSurvey = Me.Relations("FK_Project_DEMSurvey")
        Me.relationFK_DEMSurvey_AssociatedSurface = Me.Relations("FK_DEMSurvey_AssociatedSurface")
        Me.relationDEMSurvey_ErrorTable = Me.Relations("DEMSurvey_ErrorTable")
        Me.relationErrorTable_MultiErrorProperties = Me.Relations("ErrorTable_MultiErrorProperties")
        Me.relationFK_ErrorTable_FISInputs = Me.Relations("FK_ErrorTable_FISInputs")
        Me.relationFK_Project_DoDTable = Me.Relations("FK_Project_DoDTable")
        Me.relationFK_DoDTable_UncertaintyProperties = Me.Relations("FK_DoDTable_UncertaintyProperties")
        Me.relationWaterSurfaces_Reservoir = Me.Relations("WaterSurfaces_Reservoir")
        Me.relationFK_DEMSurvey_Reservoir = Me.Relations("FK_DEMSurvey_Reservoir")
        Me.relationFK_ErrorTable_Reservoir = Me.Relations("FK_ErrorTable_Reservoir")
        Me.relationFK_ReservoirAnalysis_Reservoir = Me.Relations("FK_ReservoirAnalysis_Reservoir")
    End Sub
End Class
