Partial Public Class ProjectDS
    Inherits Global.System.Data.DataSet
    
    Private tableProject As ProjectDataTable
    
    Private tableDEMSurvey As DEMSurveyDataTable
    
    Private tableAssociatedSurface As AssociatedSurfaceDataTable
    
    Private tableErrorSurface As ErrorSurfaceDataTable
    
    Private tableMultiErrorProperties As MultiErrorPropertiesDataTable
    
    Private tableFISInputs As FISInputsDataTable
    
    Private tableDoDTable As DoDTableDataTable
    
    Private tableUncertaintyProperties As UncertaintyPropertiesDataTable
    
    Private tableWaterSurfaces As WaterSurfacesDataTable
    
    Private tableReservoirAnalysis As ReservoirAnalysisDataTable
    
    Private tableReservoir As ReservoirDataTable
    
    Private relationFK_Project_DEMSurvey As Global.System.Data.DataRelation
    
    Private relationFK_DEMSurvey_AssociatedSurface As Global.System.Data.DataRelation
    
    Private relationDEMSurvey_ErrorTable As Global.System.Data.DataRelation
    
    Private relationErrorTable_MultiErrorProperties As Global.System.Data.DataRelation
    
    Private relationFK_ErrorTable_FISInputs As Global.System.Data.DataRelation
    
    Private relationFK_Project_DoDTable As Global.System.Data.DataRelation
    
    Private relationFK_DoDTable_UncertaintyProperties As Global.System.Data.DataRelation
    
    Private relationWaterSurfaces_Reservoir As Global.System.Data.DataRelation
    
    Private relationFK_DEMSurvey_Reservoir As Global.System.Data.DataRelation
    
    Private relationFK_ErrorTable_Reservoir As Global.System.Data.DataRelation
    
    Private relationFK_ReservoirAnalysis_Reservoir As Global.System.Data.DataRelation
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "ProjectDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ProjectDS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableProject = New ProjectDataTable()
        MyBase.Tables.Add(Me.tableProject)
        Me.tableDEMSurvey = New DEMSurveyDataTable()
        MyBase.Tables.Add(Me.tableDEMSurvey)
        Me.tableAssociatedSurface = New AssociatedSurfaceDataTable()
        MyBase.Tables.Add(Me.tableAssociatedSurface)
        Me.tableErrorSurface = New ErrorSurfaceDataTable()
        MyBase.Tables.Add(Me.tableErrorSurface)
        Me.tableMultiErrorProperties = New MultiErrorPropertiesDataTable()
        MyBase.Tables.Add(Me.tableMultiErrorProperties)
        Me.tableFISInputs = New FISInputsDataTable()
        MyBase.Tables.Add(Me.tableFISInputs)
        Me.tableDoDTable = New DoDTableDataTable()
        MyBase.Tables.Add(Me.tableDoDTable)
        Me.tableUncertaintyProperties = New UncertaintyPropertiesDataTable()
        MyBase.Tables.Add(Me.tableUncertaintyProperties)
        Me.tableWaterSurfaces = New WaterSurfacesDataTable()
        MyBase.Tables.Add(Me.tableWaterSurfaces)
        Me.tableReservoirAnalysis = New ReservoirAnalysisDataTable()
        MyBase.Tables.Add(Me.tableReservoirAnalysis)
        Me.tableReservoir = New ReservoirDataTable()
        MyBase.Tables.Add(Me.tableReservoir)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Project_DEMSurvey", New Global.System.Data.DataColumn() {Me.tableProject.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableDEMSurvey.ProjectIDColumn})
        Me.tableDEMSurvey.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DEMSurvey_AssociatedSurface", New Global.System.Data.DataColumn() {Me.tableDEMSurvey.DEMSurveyIDColumn}, New Global.System.Data.DataColumn() {Me.tableAssociatedSurface.DEMSurveyIDColumn})
        Me.tableAssociatedSurface.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint("DEMSurvey_ErrorTable", New Global.System.Data.DataColumn() {Me.tableDEMSurvey.DEMSurveyIDColumn}, New Global.System.Data.DataColumn() {Me.tableErrorSurface.DEMSurveyIDColumn})
        Me.tableErrorSurface.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint("ErrorTable_MultiErrorProperties", New Global.System.Data.DataColumn() {Me.tableErrorSurface.ErrorSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableMultiErrorProperties.ErrorIDColumn})
        Me.tableMultiErrorProperties.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_ErrorTable_FISInputs", New Global.System.Data.DataColumn() {Me.tableErrorSurface.ErrorSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableFISInputs.ErrorIDColumn})
        Me.tableFISInputs.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_Project_DoDTable", New Global.System.Data.DataColumn() {Me.tableProject.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableDoDTable.ProjectIDColumn})
        Me.tableDoDTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DoDTable_UncertaintyProperties", New Global.System.Data.DataColumn() {Me.tableDoDTable.DoDIDColumn}, New Global.System.Data.DataColumn() {Me.tableUncertaintyProperties.DoDIDColumn})
        Me.tableUncertaintyProperties.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint("WaterSurfaces_Reservoir", New Global.System.Data.DataColumn() {Me.tableWaterSurfaces.WaterSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.WaterSurfaceIDColumn})
        Me.tableReservoirAnalysis.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_DEMSurvey_Reservoir", New Global.System.Data.DataColumn() {Me.tableDEMSurvey.DEMSurveyIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.DEMSurveyIDColumn})
        Me.tableReservoirAnalysis.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_ErrorTable_Reservoir", New Global.System.Data.DataColumn() {Me.tableErrorSurface.ErrorSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.ErrorIDColumn})
        Me.tableReservoirAnalysis.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_ReservoirAnalysis_Reservoir", New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.ReservoirAnalysisIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoir.ReservoirAnalysisIDColumn})
        Me.tableReservoir.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationFK_Project_DEMSurvey = New Global.System.Data.DataRelation("FK_Project_DEMSurvey", New Global.System.Data.DataColumn() {Me.tableProject.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableDEMSurvey.ProjectIDColumn}, false)
        Me.relationFK_Project_DEMSurvey.Nested = true
        Me.Relations.Add(Me.relationFK_Project_DEMSurvey)
        Me.relationFK_DEMSurvey_AssociatedSurface = New Global.System.Data.DataRelation("FK_DEMSurvey_AssociatedSurface", New Global.System.Data.DataColumn() {Me.tableDEMSurvey.DEMSurveyIDColumn}, New Global.System.Data.DataColumn() {Me.tableAssociatedSurface.DEMSurveyIDColumn}, false)
        Me.relationFK_DEMSurvey_AssociatedSurface.Nested = true
        Me.Relations.Add(Me.relationFK_DEMSurvey_AssociatedSurface)
        Me.relationDEMSurvey_ErrorTable = New Global.System.Data.DataRelation("DEMSurvey_ErrorTable", New Global.System.Data.DataColumn() {Me.tableDEMSurvey.DEMSurveyIDColumn}, New Global.System.Data.DataColumn() {Me.tableErrorSurface.DEMSurveyIDColumn}, false)
        Me.relationDEMSurvey_ErrorTable.Nested = true
        Me.Relations.Add(Me.relationDEMSurvey_ErrorTable)
        Me.relationErrorTable_MultiErrorProperties = New Global.System.Data.DataRelation("ErrorTable_MultiErrorProperties", New Global.System.Data.DataColumn() {Me.tableErrorSurface.ErrorSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableMultiErrorProperties.ErrorIDColumn}, false)
        Me.relationErrorTable_MultiErrorProperties.Nested = true
        Me.Relations.Add(Me.relationErrorTable_MultiErrorProperties)
        Me.relationFK_ErrorTable_FISInputs = New Global.System.Data.DataRelation("FK_ErrorTable_FISInputs", New Global.System.Data.DataColumn() {Me.tableErrorSurface.ErrorSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableFISInputs.ErrorIDColumn}, false)
        Me.relationFK_ErrorTable_FISInputs.Nested = true
        Me.Relations.Add(Me.relationFK_ErrorTable_FISInputs)
        Me.relationFK_Project_DoDTable = New Global.System.Data.DataRelation("FK_Project_DoDTable", New Global.System.Data.DataColumn() {Me.tableProject.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableDoDTable.ProjectIDColumn}, false)
        Me.relationFK_Project_DoDTable.Nested = true
        Me.Relations.Add(Me.relationFK_Project_DoDTable)
        Me.relationFK_DoDTable_UncertaintyProperties = New Global.System.Data.DataRelation("FK_DoDTable_UncertaintyProperties", New Global.System.Data.DataColumn() {Me.tableDoDTable.DoDIDColumn}, New Global.System.Data.DataColumn() {Me.tableUncertaintyProperties.DoDIDColumn}, false)
        Me.relationFK_DoDTable_UncertaintyProperties.Nested = true
        Me.Relations.Add(Me.relationFK_DoDTable_UncertaintyProperties)
        Me.relationWaterSurfaces_Reservoir = New Global.System.Data.DataRelation("WaterSurfaces_Reservoir", New Global.System.Data.DataColumn() {Me.tableWaterSurfaces.WaterSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.WaterSurfaceIDColumn}, false)
        Me.Relations.Add(Me.relationWaterSurfaces_Reservoir)
        Me.relationFK_DEMSurvey_Reservoir = New Global.System.Data.DataRelation("FK_DEMSurvey_Reservoir", New Global.System.Data.DataColumn() {Me.tableDEMSurvey.DEMSurveyIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.DEMSurveyIDColumn}, false)
        Me.Relations.Add(Me.relationFK_DEMSurvey_Reservoir)
        Me.relationFK_ErrorTable_Reservoir = New Global.System.Data.DataRelation("FK_ErrorTable_Reservoir", New Global.System.Data.DataColumn() {Me.tableErrorSurface.ErrorSurfaceIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.ErrorIDColumn}, false)
        Me.Relations.Add(Me.relationFK_ErrorTable_Reservoir)
        Me.relationFK_ReservoirAnalysis_Reservoir = New Global.System.Data.DataRelation("FK_ReservoirAnalysis_Reservoir", New Global.System.Data.DataColumn() {Me.tableReservoirAnalysis.ReservoirAnalysisIDColumn}, New Global.System.Data.DataColumn() {Me.tableReservoir.ReservoirAnalysisIDColumn}, false)
        Me.Relations.Add(Me.relationFK_ReservoirAnalysis_Reservoir)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProject() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDEMSurvey() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAssociatedSurface() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeErrorSurface() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMultiErrorProperties() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeFISInputs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDoDTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeUncertaintyProperties() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeWaterSurfaces() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeReservoirAnalysis() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeReservoir() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ProjectDS = New ProjectDS()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ProjectRowChangeEventHandler(ByVal sender As Object, ByVal e As ProjectRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub DEMSurveyRowChangeEventHandler(ByVal sender As Object, ByVal e As DEMSurveyRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AssociatedSurfaceRowChangeEventHandler(ByVal sender As Object, ByVal e As AssociatedSurfaceRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ErrorSurfaceRowChangeEventHandler(ByVal sender As Object, ByVal e As ErrorSurfaceRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub MultiErrorPropertiesRowChangeEventHandler(ByVal sender As Object, ByVal e As MultiErrorPropertiesRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub FISInputsRowChangeEventHandler(ByVal sender As Object, ByVal e As FISInputsRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub DoDTableRowChangeEventHandler(ByVal sender As Object, ByVal e As DoDTableRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub UncertaintyPropertiesRowChangeEventHandler(ByVal sender As Object, ByVal e As UncertaintyPropertiesRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub WaterSurfacesRowChangeEventHandler(ByVal sender As Object, ByVal e As WaterSurfacesRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ReservoirAnalysisRowChangeEventHandler(ByVal sender As Object, ByVal e As ReservoirAnalysisRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub ReservoirRowChangeEventHandler(ByVal sender As Object, ByVal e As ReservoirRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ProjectDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProjectRow)
        
        Private columnProjectID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnOutputDirectory As Global.System.Data.DataColumn
        
        Private columnDateCreated As Global.System.Data.DataColumn
        
        Private columnGCDVersion As Global.System.Data.DataColumn
        
        Private columnPrecision As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Project"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OutputDirectoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutputDirectory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateCreatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GCDVersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGCDVersion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PrecisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrecision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProjectRow
            Get
                Return CType(Me.Rows(index),ProjectRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectRowChanging As ProjectRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectRowChanged As ProjectRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectRowDeleting As ProjectRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectRowDeleted As ProjectRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddProjectRow(ByVal row As ProjectRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddProjectRow(ByVal Name As String, ByVal Description As String, ByVal OutputDirectory As String, ByVal DateCreated As Date, ByVal GCDVersion As String, ByVal Precision As Double) As ProjectRow
            Dim rowProjectRow As ProjectRow = CType(Me.NewRow,ProjectRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, Description, OutputDirectory, DateCreated, GCDVersion, Precision}
            rowProjectRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjectRow)
            Return rowProjectRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProjectDataTable = CType(MyBase.Clone,ProjectDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProjectDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnOutputDirectory = MyBase.Columns("OutputDirectory")
            Me.columnDateCreated = MyBase.Columns("DateCreated")
            Me.columnGCDVersion = MyBase.Columns("GCDVersion")
            Me.columnPrecision = MyBase.Columns("Precision")
        End Sub
        
    End Class
    
End Class
