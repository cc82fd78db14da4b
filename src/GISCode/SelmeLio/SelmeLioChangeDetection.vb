' Reads a change-detection setup from an XML node and runs a full change detection between two
' site visits. It writes DoD rasters, histograms, charts, a summary file, budget segregation
' results and a GCD project file. The constructor parses the node once into the FIS rule file, FIS
' inputs, threshold, spatial coherence filter and budget segregation list, and ChangeDetection
' then uses those settings. ChangeDetection calls CreateDEMSurveys to build paired DEMs and
' CreateErrorRaster for each DEM. It then runs a propagated-error DoD followed by a probabilistic
' DoD and writes the results into the caller's open XmlTextWriter. For each requested segregation
' it builds a mask with CreateChannelMask or CreateChannelUnitMask and budgets against it. Every
' step adds rows to one in-memory project dataset that lives as long as the instance, so repeated
' calls reuse DEM surveys and error surfaces that they find by name.
Imports System.Xml
Imports GCDPluggin.GISCode
Imports GCDPluggin.GISCode.ErrorHandling
Imports GCDPluggin.GISCode.RBTConsole
Imports GCDPluggin.GISCode.GISDataStructures
Imports GCDPluggin.GISCode.GP
Imports GCDPluggin.GISCode.GCD
Imports ESRI.ArcGIS.Geodatabase
Imports ESRI.ArcGIS.Carto
Imports GCDPluggin.GISCode.GCD.BudgetSegregation
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace GISCode.SelmeLio
''' <summary>
''' One instance holds one parsed configuration and one growing GCD project. ChangeDetection never
''' tests Calculate, so a caller that honours the calculate attribute must check it before calling.
''' </summary>
Public Class SelmeLioChangeDetection

    ''' <summary>
    ''' Stays False when changeNode is Nothing, and is set True when the node has no calculate
    ''' attribute at all.
    ''' </summary>
    Private m_bCalculate As Boolean = False

    ''' <summary>
    ''' Always Probablistic once the constructor returns, because every other recognised type is
    ''' reset with a warning.
    ''' </summary>
    Private m_eDodType As DoDTypes
    ''' <summary>
    ''' Probability threshold in the inclusive range 0 to 1, defaulting to 0.95. It is handed to the
    ''' probabilistic DoD as m_fProbability.
    ''' </summary>
    Private m_fThreshold As Double
    ''' <summary>
    ''' Filter size for the probabilistic DoD. Zero turns off Bayesian updating, and a negative
    ''' value read from XML is reset to 0.
    ''' </summary>
    Private m_nSpatialCoherence As Integer

    ''' <summary>
    ''' Full path built from the plug-in assembly's folder plus the fis attribute. It stays Nothing
    ''' when changeNode is Nothing.
    ''' </summary>
    Private m_sFISFile As String
    ''' <summary>
    ''' Inputs the FIS rule set needs. CreateErrorRaster only builds rasters for Slope and
    ''' PointDensity, so a DistanceFromBreakline entry adds no raster.
    ''' </summary>
    Private m_cFISInputs As List(Of FISInputTypes)

    ''' <summary>
    ''' One entry per recognised mask, in document order. Duplicates are kept, and each one runs its
    ''' own segregation and gets its own M### folder.
    ''' </summary>
    Private m_cBudgetSegregations As List(Of BudgetSegregationTypes)

    ' The budget segregation is done using a field in the mask polygon feature class
    Private Const m_sBudgetMaskField As String = "Mask"

    ''' <summary>
    ''' Shared by every method in the class. Rows accumulate across ChangeDetection calls on the
    ''' same instance, and the whole dataset is written to gcd_project.gcd at the end of each call.
    ''' </summary>
    Private m_gcdProject As ProjectDS

#Region "SelmeLio Folder Names"
    ' These are hard coded folder names used to create a standardized folder structure for SelmeLio
    Private Const m_sGCDFolder As String = "GCD"
    ''' <summary>
    ''' Layout: GCD\Analyses\CD\&lt;new&gt;_&lt;old&gt; holds DoD outputs, with BS\M###_xx budget
    ''' folders inside it. GCD\Inputs\&lt;visit&gt; holds each DEM, and MethodMasks,
    ''' AssociatedSurfaces and ErrorSurfaces are created beside that DEM.
    ''' </summary>
    Private Const m_sAnalysisFolder As String = "Analyses"
    Private Const m_sChangeDetectionFolder As String = "CD"
    Private Const m_sInputMaskFolder As String = "MethodMasks"
    Private Const m_sAssociatedSurfaceFolder As String = "AssociatedSurfaces"
    Private Const m_sErrorSurfaces As String = "ErrorSurfaces"
#End Region

#Region "Properties"

    ''' <summary>
    ''' True when the calculate attribute parsed as true or was absent. False when changeNode was
    ''' Nothing or the attribute was empty or could not be parsed.
    ''' </summary>
    Public ReadOnly Property Calculate() As Boolean
        Get
            Return m_bCalculate
        End Get
    End Property

    Public ReadOnly Property Threshold() As Double
        Get
            Return m_fThreshold
        End Get
    End Property

    Public ReadOnly Property DoDType() As DoDTypes
        Get
            Return m_eDodType
        End Get
    End Property

    Public ReadOnly Property SpatialCoherenceFilter() As Integer
        Get
            Return m_nSpatialCoherence
        End Get
    End Property

    ''' <summary>
    ''' List properties return the live lists, so changes a caller makes to them affect later
    ''' ChangeDetection runs.
    ''' </summary>
    Public ReadOnly Property FISInputs() As List(Of FISInputTypes)
        Get
            Return m_cFISInputs
        End Get
    End Property

    Public ReadOnly Property BudgetSegregationTypes() As List(Of GISCode.SelmeLio.BudgetSegregationTypes)
        Get
            Return m_cBudgetSegregations
        End Get
    End Property

    Public ReadOnly Property FISRuleSetFile() As String
        Get
            Return m_sFISFile
        End Get
    End Property

    ''' <summary>
    ''' The constant is written by both mask builders and handed to BudgetClass.Field, so the budget
    ''' reads the same field the masks fill.
    ''' </summary>
    Public ReadOnly Property MaskField() As String
        Get
            Return m_sBudgetMaskField
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Optional DoD and budget settings fall back to defaults with a warning. A missing error node,
    ''' fis attribute or FIS file throws, as does an untyped FIS input or a set with no recognised
    ''' FIS input.
    ''' </summary>
    Public Sub New(ByVal changeNode As XmlNode, ByVal xmlLog As XmlTextWriter)
        m_cFISInputs = New List(Of FISInputTypes)
        m_cBudgetSegregations = New List(Of BudgetSegregationTypes)

        ' Defaults are set before parsing so that every warning path can simply leave them in
        ' place.
        m_fThreshold = 0.95
        m_nSpatialCoherence = 0
        m_eDodType = DoDTypes.Probablistic


        ' Initialize to empty project
        m_gcdProject = New ProjectDS

        ' TypeOf ... Is XmlNode is False for Nothing. A null node therefore leaves all defaults,
        ' Calculate False, no FIS file and no segregations.
        If TypeOf (changeNode) Is XmlNode Then

            ' Read node attribute to find out if change detection should be run
            If TypeOf (changeNode.Attributes("calculate")) Is XmlAttribute Then
                Dim sCalculate As String = changeNode.Attributes("calculate").Value
                If String.IsNullOrEmpty(sCalculate) Then
                    Exceptions.UpdateStatus("Warning: Change detection calculate attribute is present but empty. Disabling change detection.", True)
                    m_bCalculate = False
                Else
                    ' Boolean.TryParse accepts "true" or "false" in any letter case. Values such
                    ' as "1" or "yes" fail and disable change detection.
                    If Boolean.TryParse(sCalculate, m_bCalculate) = False Then
                        Exceptions.UpdateStatus("Warning: Change detection calculate attribute cannot be parsed. Disabling change detection.", True)
                        m_bCalculate = False
                    End If
                End If
            Else
                ' No calculate attribute, assume it's meant to be ON
                m_bCalculate = True
            End If

            ' Error node. What fis should be used? What inputs does this fis rule set accept?
            Dim errorNode As XmlNode = changeNode.SelectSingleNode("error")
            If TypeOf (errorNode) Is XmlNode Then
                If TypeOf (errorNode.Attributes("fis")) Is XmlAttribute Then

                    Dim sValue As String = errorNode.Attributes("fis").Value
                    If String.IsNullOrEmpty(sValue) Then
                        Throw New Exception("Change detection FIS attribute exists but is empty.")
                    Else
                        ' Get location of GCDPluggin dll
                        m_sFISFile = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
                        m_sFISFile = Path.Combine(m_sFISFile, errorNode.Attributes("fis").Value)

                        If Not File.Exists(m_sFISFile) Then
                            Dim ex As New Exception("The error calculation FIS File does not exist")
                            ex.Data.Add("FIS File", m_sFISFile)
                            Throw ex
                        Else

                            ' Parse the inputs 
                            For Each errorInput As XmlNode In errorNode.ChildNodes
                                If TypeOf (errorInput.Attributes("type")) Is XmlAttribute Then
                                    Dim sType As String = errorInput.Attributes("type").Value.ToLower

                                    Select Case sType
                                        Case "slope"
                                            m_cFISInputs.Add(FISInputTypes.Slope)
                                        Case "pointdensity"
                                            m_cFISInputs.Add(FISInputTypes.PointDensity)
                                        Case "distancefrombreakline"
                                            m_cFISInputs.Add(FISInputTypes.DistanceFromBreakline)
                                    End Select

                                Else
                                    Throw New Exception("FIS input does not have type specified")
                                End If
                            Next
                        End If
                    End If

                Else
                    Throw New Exception("The FIS attribute of the error tag is missing.")
                End If
            Else
                Throw New Exception("The FIS node is missing under change detection.")
            End If

            ' Reached only after a valid FIS file is found. An error node whose children all have
            ' unknown types throws here.
            If m_cFISInputs.Count < 1 Then
                Throw New Exception("There are no FIS rules defined.")
            End If

            ' DoD node. What type of DoD, what thresholds. Note that we do not use defaults here
            Dim dodNode As XmlNode = changeNode.SelectSingleNode("dod")
            ' The dod node is optional. Each missing or unparseable attribute keeps its default
            ' and only logs a warning.
            If TypeOf (dodNode) Is XmlNode Then
                If TypeOf (dodNode.Attributes("type")) Is XmlAttribute Then
                    If String.IsNullOrEmpty(dodNode.Attributes("type").Value) Then
                        Exceptions.UpdateStatus("Warning: DoD type attribute is present but empty. Continuing with default probabilistic", True)
                    Else

                        Dim sDoDType As String = dodNode.Attributes("type").Value.ToLower
                        If sDoDType = "minimumlevelofdetection" Then
                            m_eDodType = DoDTypes.MinimumLevelofDetection
                        ElseIf sDoDType = "propagatederror" Then
                            m_eDodType = DoDTypes.PropagatedError
                        ElseIf sDoDType = "probabilistic" Then
                            m_eDodType = DoDTypes.Probablistic
                        Else
                            Exceptions.UpdateStatus("Warning: DoD type attribute is present but of unknown type. Continuing with default probabilistic", True)
                        End If

                        ' Only the probabilistic DoD is run, so minimum level of detection and
                        ' propagated error are logged and switched back.
                        If Not m_eDodType = DoDTypes.Probablistic Then
                            Exceptions.UpdateStatus("Warning: unhandled change detection type for the 2012 RBT For SelmeLio. Skipping.", True)
                            m_eDodType = DoDTypes.Probablistic
                        End If

                    End If
                Else
                    Exceptions.UpdateStatus("Warning: DoD type attribute is missing. Continuing with default probabilistic", True)
                End If

                If TypeOf (dodNode.Attributes("threshold")) Is XmlAttribute Then
                    ' Double.TryParse uses the current culture. The range check is inclusive, so
                    ' "0" and "1" are kept, while "1.5" parses and is then reset to 0.95.
                    If Double.TryParse(dodNode.Attributes("threshold").Value, m_fThreshold) Then
                        If m_fThreshold < 0 OrElse m_fThreshold > 1 Then
                            Exceptions.UpdateStatus("Warning: DoD threshold attribute is present but out of range (" & m_fThreshold & "). Continuing with default 0.95", True)
                            m_fThreshold = 0.95
                        End If
                    Else
                        ' TryParse writes 0 into the field on failure, so the default has to be
                        ' restored explicitly here.
                        m_fThreshold = 0.95
                        Exceptions.UpdateStatus("Warning: DoD threshold attribute is present but could not be parsed into value. Continuing with default " & m_fThreshold.ToString, True)
                    End If
                Else
                    Exceptions.UpdateStatus("Warning: DoD threshold attribute is missing. Continuing with default " & m_fThreshold.ToString, True)
                End If

                If TypeOf (dodNode.Attributes("spatialcoherence")) Is XmlAttribute Then
                    ' A failed parse leaves the field at 0, which equals the default, so no reset
                    ' is needed. "-3" parses and is then caught by the range check below.
                    If Not (Integer.TryParse(dodNode.Attributes("spatialcoherence").Value, m_nSpatialCoherence)) Then
                        Exceptions.UpdateStatus("Warning: DoD threshold attribute is present but could not be parsed into value. Continuing with default " & m_nSpatialCoherence.ToString, True)
                    ElseIf m_nSpatialCoherence < 0 Then
                        Exceptions.UpdateStatus("Warning: Spatial coherence value is invalid (" & CStr(m_nSpatialCoherence) & "). Continuing with default 0", True)
                        m_nSpatialCoherence = 0
                    End If
                Else
                    Exceptions.UpdateStatus("Warning: DoD spatial coherence attribute is missing. Continuing with default " & m_nSpatialCoherence.ToString, True)
                End If

            Else
                Exceptions.UpdateStatus("Warning: DoD type attribute is missing. Continuing with default " & m_fThreshold.ToString, True)
            End If

            ' Budget sements
            m_cBudgetSegregations = New List(Of BudgetSegregationTypes)

            Dim budgetNode As XmlNode = changeNode.SelectSingleNode("budget_segregations")
            If TypeOf (budgetNode) Is XmlNode Then
                ' Each child's mask attribute selects one segregation. Empty, missing or unknown
                ' masks only warn, so a bad entry never stops the run.
                For Each segregateNode As XmlNode In budgetNode.ChildNodes
                    If TypeOf (segregateNode.Attributes("mask")) Is XmlAttribute Then
                        Dim sMask As String = segregateNode.Attributes("mask").Value
                        If String.IsNullOrEmpty(sMask) Then
                            Exceptions.UpdateStatus("Warning: budget segregation node has empty mask value.", True)
                        Else
                            sMask = sMask.ToLower
                            Select Case sMask
                                Case "tier1channelunits"
                                    m_cBudgetSegregations.Add(GISCode.SelmeLio.BudgetSegregationTypes.Tier1ChannelUnits)
                                Case "tier2channelunits"
                                    m_cBudgetSegregations.Add(GISCode.SelmeLio.BudgetSegregationTypes.Tier2ChannelUnits)
                                Case "channel"
                                    m_cBudgetSegregations.Add(GISCode.SelmeLio.BudgetSegregationTypes.Channel)
                                Case Else
                                    Exceptions.UpdateStatus("Warning: unknown budget segregation mask '" & sMask & "'.", True)
                            End Select
                        End If
                    Else
                        Exceptions.UpdateStatus("Warning: budget segregation node is missing mask attribute.", True)
                    End If
                Next
            End If
        Else
            Exceptions.UpdateStatus("No change detection defined.", True)
        End If
    End Sub


    ''' <summary>
    ''' Create a symbolic layer from a channel unit feature class where the mask field
    ''' is filled with tier 1 or 2 channel unit type
    ''' </summary>
    Public Sub CreateChannelUnitMask(ByVal aVisit As Visit, ByVal sOutputMask As String, ByVal eType As GISCode.SelmeLio.BudgetSegregationTypes)

        If String.IsNullOrEmpty(sOutputMask) Then
            Throw New ArgumentNullException("The output mask feature class is blank")
        End If

        ' Any failure, including the missing unit-number field, is rethrown wrapped with the
        ' visit, input path, unit count, mask field and output path.
        Try

            ' Clip channel units to extents of active inundation area
            Dim sOutMaskPath As String = sOutputMask
            ' The clip writes the output feature class that the rest of the method edits in place.
            ' Channel units outside the wetted extent are dropped.
            GISCode.GP.Analysis.Analysis.Clip_analysis(aVisit.TopoData.ChannelUnitsClipped.FullPath, aVisit.TopoData.WettedExtent.FullPath, sOutMaskPath)
            Dim chanUnits As New PolygonDataSource(sOutMaskPath)
            Exceptions.UpdateStatus("Working with clipped channel unit mask: " & sOutMaskPath, True, 0, GISCode.RBTConsole.RBTEngine.Log)

            ' Add field to hold the mask for budget segregation
            Dim fcClippedUnits As IFeatureClass = chanUnits.FeatureClass
            ' AddField returns the index of the new 255-character text field, and the update loop
            ' writes through that index.
            Dim nFieldID As Integer = chanUnits.AddField(m_sBudgetMaskField, esriFieldType.esriFieldTypeString, 255)
            ' FindField returns -1 when the field is absent, which the check below turns into an
            ' exception.
            Dim nUnitNumber As Integer = fcClippedUnits.FindField("UNIT_NUMBE")
            If nUnitNumber < 0 Then
                Dim ex As New Exception("Could not find channel unit, unit number field in feature class")
                ex.Data.Add("Feature class", sOutMaskPath)
                ex.Data.Add("Field", "UNIT_NUMBE")
                Throw ex
            Else

                ' An update cursor with no filter visits every feature. Recycling is True, so one
                ' feature object is reused and each feature must be stored before moving on.
                Dim fCursor As IFeatureCursor = fcClippedUnits.Update(Nothing, True)
                Dim Unit As IFeature = fCursor.NextFeature
                Dim sTierType As String
                Do Until Unit Is Nothing

                    ' Some channel units are smaller than 1m2 and were not included in the ChannelUnitsClipped
                    ' because ArcMap seems to remove them from the clip feature class. We therefore cannot assign
                    ' them an type and they will be coded as SELMELIO_OTHER elsewhere. 
                    If aVisit.TopoData.ChannelUnitList.Keys.Contains(CInt(Unit.Value(nUnitNumber))) Then
                        ' Tier1ChannelUnits reads the Tier1 text. Any other eType value, including
                        ' Tier2ChannelUnits, reads Tier2.
                        If eType = GISCode.SelmeLio.BudgetSegregationTypes.Tier1ChannelUnits Then
                            sTierType = aVisit.TopoData.ChannelUnitList(CInt(Unit.Value(nUnitNumber))).Tier1
                        Else
                            sTierType = aVisit.TopoData.ChannelUnitList(CInt(Unit.Value(nUnitNumber))).Tier2
                        End If

                        ' The tier text goes through RemoveDangerousCharacters before it is
                        ' written, because those values become budget class names.
                        Unit.Value(nFieldID) = FileSystem.FileSystem.RemoveDangerousCharacters(sTierType)

                    End If

                    ' Store is called for every feature, including those whose mask was left
                    ' unset.
                    Unit.Store()
                    ' Each feature's COM reference is released before fetching the next one, and
                    ' the cursor is released after the loop, so no geodatabase references are held
                    ' once the mask is built.
                    If Marshal.IsComObject(Unit) Then Marshal.ReleaseComObject(Unit)
                    Unit = fCursor.NextFeature
                Loop
                If Marshal.IsComObject(fCursor) Then Marshal.ReleaseComObject(fCursor)
                fCursor = Nothing

                ' A random 8-character layer name avoids clashes with layers made by earlier calls
                ' in the same session.
                Dim sFLName As String = WorkspaceManager.GetRandomString(8, True)
                Exceptions.UpdateStatus("Mask: before layer", True)
                Dim flMask As IFeatureLayer = GP.DataManagement.DataManagement.MakeFeatureLayer(chanUnits.FeatureClass, sFLName)
                Exceptions.UpdateStatus("Mask: before select", True)
                ' Selects features whose mask equals a single space. CalculateField then writes
                ' Other only into those selected rows.
                DataManagement.DataManagement.SelectLayerByAttribute(flMask, """" & m_sBudgetMaskField & """ = ' '", "NEW_SELECTION")
                Exceptions.UpdateStatus("Mask: before calculate", True)
                ' The expression type depends on the configured product code: code 5 uses PYTHON
                ' and every other code uses VB. The doubled quotes make the expression the string
                ' literal "Other" in both.
                If GCDPluggin.GISCode.RBTConsole.RBTEngine.Config.ESRIProductCode = CType(5, ESRI.ArcGIS.ProductCode) Then
                    DataManagement.DataManagement.CalculateField_management(flMask, m_sBudgetMaskField, """Other""", "PYTHON", " ")
                Else
                    DataManagement.DataManagement.CalculateField_management(flMask, m_sBudgetMaskField, """Other""", "VB", " ")
                End If
                Exceptions.UpdateStatus("Mask created", True)
            End If

        Catch ex As Exception
            Dim e2 As New Exception("Error creating channel unit mask", ex)
            e2.Data.Add("Visit", aVisit.Name)
            e2.Data.Add("Channel units", aVisit.TopoData.ChannelUnitsClipped.FullPath)
            e2.Data.Add("Number of units", aVisit.TopoData.ChannelUnitList.Count.ToString)
            e2.Data.Add("Mask Field", m_sBudgetMaskField)
            e2.Data.Add("Output", sOutputMask)
            Throw e2
        End Try
    End Sub

    ''' <summary>
    ''' Create symbolic layer from the DoD survey extents minus those covered by the wetted channel
    ''' </summary>
    Public Sub CreateChannelMask(ByVal aVisit As Visit, ByVal sOutputMask As String)
        ' The temporary shapefile holds the clipped wetted extent and serves only as input to the
        ' union.
        Dim sTempChanClip As String = WorkspaceManager.GetTempShapeFile("ClippedCH")
        Try
            ' Clip channel unit to survey extent, create a new field and add the value "Channel". Union with the entire survey area
            ' to add the "Non Channel" value for budgeting. 
            GISCode.GP.Analysis.Analysis.Clip_analysis(aVisit.TopoData.WettedExtent.FullPath, aVisit.TopoData.SurveyExtent.FullPath, sTempChanClip)
            GISCode.GP.DataManagement.DataManagement.AddField(sTempChanClip, m_sBudgetMaskField, "TEXT")
            If GCDPluggin.GISCode.RBTConsole.RBTEngine.Config.ESRIProductCode = CType(5, ESRI.ArcGIS.ProductCode) Then
                ' Every clipped polygon is labelled Channel before the union, so only polygons
                ' that come from the survey extent alone lack that value.
                GISCode.GP.DataManagement.DataManagement.CalculateField_management(sTempChanClip, m_sBudgetMaskField, """Channel""", "PYTHON", String.Empty)
            Else
                GISCode.GP.DataManagement.DataManagement.CalculateField_management(sTempChanClip, m_sBudgetMaskField, """Channel""", "VB", String.Empty)
            End If
            ' The union output holds the channel polygons plus the rest of the survey extent,
            ' written to sOutputMask, which the budget segregation later reads.
            GISCode.GP.Analysis.Analysis.Union(sTempChanClip, aVisit.TopoData.SurveyExtent.FullPath, sOutputMask)

            Dim sFLName As String = WorkspaceManager.GetRandomString(8, True)
            ' Here the layer is made and then addressed by name rather than by object. The same
            ' single-space selection as in CreateChannelUnitMask assigns Other.
            GISCode.GP.DataManagement.DataManagement.MakeFeatureLayer(sOutputMask, sFLName)
            GISCode.GP.DataManagement.DataManagement.SelectLayerByAttribute(sFLName, """" & m_sBudgetMaskField & """ = ' '", "NEW_SELECTION")
            If GCDPluggin.GISCode.RBTConsole.RBTEngine.Config.ESRIProductCode = CType(5, ESRI.ArcGIS.ProductCode) Then
                GISCode.GP.DataManagement.DataManagement.CalculateField_management(sFLName, m_sBudgetMaskField, """Other""", "PYTHON", " ")
            Else
                GISCode.GP.DataManagement.DataManagement.CalculateField_management(sFLName, m_sBudgetMaskField, """Other""", "VB", " ")
            End If
        Catch ex As Exception
            Dim e2 As New Exception("Error creating channel mask", ex)
            e2.Data.Add("Visit", aVisit.Name)
            e2.Data.Add(m_sBudgetMaskField, sTempChanClip)
            e2.Data.Add("Mask Field", m_sBudgetMaskField)
            e2.Data.Add("Output", sOutputMask)
            Throw e2
        End Try
    End Sub

    ''' <summary>
    ''' Here, we run the full change detection analysis
    ''' </summary>
    Public Sub ChangeDetection(ByVal sSiteName As String, ByRef newVisit As Visit, ByRef oldVisit As Visit, ByVal eEpoch As SelmeLioChangeDetectionType, ByVal diParentFolder As DirectoryInfo, ByVal histViewer As GISCode.GCD.DoDHistogramViewerClass, ByVal xmlResults As XmlTextWriter)

        ' Create a GCD project folder and a change detection folder to hold the DoD
        Dim diGCDfolder As DirectoryInfo = diParentFolder.CreateSubdirectory(m_sGCDFolder)

        Exceptions.UpdateStatus("Change detection between " & newVisit.Name & " and " & oldVisit.Name, True, 0, RBTEngine.Log)

        ' Build GCD project file from scratch every time. 
        ' Create the DEM surveys if they do not already exist.
        Dim gcdNewDEM As ProjectDS.DEMSurveyRow = Nothing
        Dim gcdOldDEM As ProjectDS.DEMSurveyRow = Nothing
        Dim gcdProjectRow As ProjectDS.ProjectRow
        ' The project row is created only on the first call. Later calls on the same instance
        ' reuse row 0, whose folder stays the one from the first call.
        If m_gcdProject.Project.Rows.Count > 0 Then
            gcdProjectRow = CType(m_gcdProject.Project.Rows(0), ProjectDS.ProjectRow)
        Else
            gcdProjectRow = m_gcdProject.Project.AddProjectRow(sSiteName, "GCD project generated by RBT for SelmeLio console application", diGCDfolder.FullName, Now, "", 1)
        End If
        ' CreateDEMSurveys fills gcdNewDEM and gcdOldDEM by reference, either with rows already in
        ' the project or with new ones. Both are dereferenced below.
        CreateDEMSurveys(newVisit, oldVisit, diGCDfolder, gcdProjectRow, gcdNewDEM, gcdOldDEM)

        ' The change detection folder name: This must be the same as BaseGCD.UncertaintyAnalysisClass.m_sBudgetSouce
        Dim sChgDetName As String = gcdNewDEM.Name & "_" & gcdOldDEM.Name
        Dim diGCDAnalysisFolder As DirectoryInfo = diGCDfolder.CreateSubdirectory(m_sAnalysisFolder)
        Dim diChangeDetection As DirectoryInfo = diGCDAnalysisFolder.CreateSubdirectory(m_sChangeDetectionFolder)
        Dim diDoDResult As DirectoryInfo = diChangeDetection.CreateSubdirectory(sChgDetName)

        ' Record the change detection name in the results XML file.
        xmlResults.WriteStartElement("dod")
        xmlResults.WriteAttributeString("type", m_eDodType.ToString)
        xmlResults.WriteAttributeString("threshold", Threshold.ToString)
        xmlResults.WriteAttributeString("spatial_coherence", SpatialCoherenceFilter.ToString)
        ' Only TZero and TMinus1 write an epoch attribute, and any other value leaves it out.
        Select Case eEpoch
            Case SelmeLioChangeDetectionType.TZero
                xmlResults.WriteAttributeString("epoch", "t0")
            Case SelmeLioChangeDetectionType.TMinus1
                xmlResults.WriteAttributeString("epoch", "t-1")
        End Select
        xmlResults.WriteElementString("name", sChgDetName)

        xmlResults.WriteElementString("new_visit_name", newVisit.Name)
        xmlResults.WriteElementString("new_visit_year", newVisit.FieldSeason.ToString)
        xmlResults.WriteElementString("old_visit_name", oldVisit.Name)
        xmlResults.WriteElementString("old_visit_year", oldVisit.FieldSeason.ToString)

        ' Read in the FIS rule set file
        Dim aFISFile As New FISRuleSet
        ' The rule set is parsed once and used for both DEMs' error rasters.
        aFISFile.parseFile(m_sFISFile)

        ' Create the error rasters using the FIS rule set file
        Dim newError As ProjectDS.ErrorSurfaceRow = CreateErrorRaster(aFISFile, m_cFISInputs, gcdNewDEM, newVisit.TopoData.TopoPoints)
        Dim oldError As ProjectDS.ErrorSurfaceRow = CreateErrorRaster(aFISFile, m_cFISInputs, gcdOldDEM, oldVisit.TopoData.TopoPoints)

        ' Create the change detection analysis object.
        Dim dod As New UncertaintyAnalysisClass

        ' Get the template folder for GCD results
        ' This can be any valid Excel 97 workbook.
        Dim sExcelTemplates As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

        ' The templates path is fixed relative to the assembly folder. It is checked before the
        ' Try, so a missing folder throws unwrapped before any DoD is computed, and ExportSummary
        ' later reads SummaryTemplate.xml from this folder.
        sExcelTemplates = Path.Combine(sExcelTemplates, "GISCode\GCD\ExcelTemplates")
        If Not Directory.Exists(sExcelTemplates) Then
            Dim ex As New Exception("The change detection Excel templates folder does not exist")
            ex.Data.Add("Template folder", sExcelTemplates)
            Throw ex
        End If

        Try
            ' Run propagated error DoD first. Generate spatial coherence if requested
            Exceptions.UpdateStatus(vbCrLf & "Change detection for " & sChgDetName, True, 0, RBTEngine.Log)

            ' GetNewSafeName returns unused names, so outputs from earlier runs in the same DoD
            ' folder are not overwritten.
            Dim sRawPropErrorPath As String = Raster.GetNewSafeName(diDoDResult.FullName, "PropError")
            Dim sDoDPropErrorPath As String = Raster.GetNewSafeName(diDoDResult.FullName, "dodPropErr")

            Dim sHistogramRawPropError As String = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "PropErrorRaw", "csv")
            Dim sHistogramThreshPropError As String = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "PropErrorThesh", "csv")

            ' Uncertainty/Error calculation
            dod.CalculatePropogatedDoD(gcdNewDEM.Source, gcdOldDEM.Source, newError.Source, oldError.Source, sDoDPropErrorPath, sRawPropErrorPath, sHistogramRawPropError, sHistogramThreshPropError)

            ' GCD v5 DoD table
            Dim rowPropagateDoDTable As ProjectDS.DoDTableRow = m_gcdProject.DoDTable.AddDoDTableRow(sChgDetName, gcdNewDEM.Name, gcdOldDEM.Name, "", gcdProjectRow)

            ' Uncertainty properties
            Dim sPropDODName As String = "PropoagatedError_" & gcdNewDEM.Name & "_" & gcdOldDEM.Name
            ' Records the propagated-error DoD under the new DoD table row. Its raw raster
            ' sRawPropErrorPath is reused below by VolumetricError.
            m_gcdProject.UncertaintyProperties.AddUncertaintyPropertiesRow(sPropDODName, "", rowPropagateDoDTable, newError.Name, oldError.Name, 0, 0, 0, False, 0, 0, 0, sDoDPropErrorPath, sHistogramThreshPropError, "", False, False, True, False, gcdNewDEM.Name, gcdOldDEM.Name, sRawPropErrorPath, sHistogramRawPropError, "Propagated", "", "", "")

            ' Now run probabilistic DoD using propagated error DoD
            dod.m_bBaysian = (Not m_nSpatialCoherence = 0) ' Threshold = False for SelmeLio
            ' The filter size comes from spatial coherence, and m_bBaysian is True whenever that
            ' value is non-zero. For example, spatialcoherence="5" enables Bayesian updating with
            ' a filter of 5, while "0" runs a plain probability threshold.
            dod.filterSize = m_nSpatialCoherence
            dod.newSurvey = gcdNewDEM.Source
            dod.oldSurvey = gcdOldDEM.Source
            dod.newError = newError.Source
            dod.oldError = oldError.Source
            dod.m_fProbability = m_fThreshold
            ' All output paths are set on the object before CalculateProbabilityDoD, which reads
            ' them from its own fields.
            dod.RawHist = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "ProbRaw", "csv")
            dod.ProbabilityHist = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "ProbThresh", "csv")
            dod.m_sDoDRasterRaw = Raster.GetNewSafeName(diDoDResult.FullName, "dodRaw")
            dod.m_sDoDRasterThresholded = Raster.GetNewSafeName(diDoDResult.FullName, "dodProbThresh")

            ' Uncertainty/Error calculation and name generation
            dod.CalculateProbabilityDoD()

            ' Uncertainty properties
            Dim sProbDODName As String = "ProbabilisticThreshold_" & gcdNewDEM.Name & "_" & gcdOldDEM.Name
            ' A second uncertainty row is attached to the same DoD table row, so the project holds
            ' both the propagated and the probabilistic result for one DoD.
            m_gcdProject.UncertaintyProperties.AddUncertaintyPropertiesRow("ProbabilisticThreshold" & sChgDetName, "", rowPropagateDoDTable, newError.Name, oldError.Name, 0, 0, dod.m_fProbability, dod.m_bBaysian, dod.filterSize, 0, 0, dod.m_sDoDRasterThresholded, dod.ProbabilityHist, "", False, False, False, True, gcdNewDEM.Name, gcdOldDEM.Name, dod.m_sDoDRasterRaw, dod.RawHist, "Probability", dod.m_fProbability.ToString, "", "")

            ' Create error graph and summary results inside the Excel workbook
            Dim sChartFileArea As String = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "ProbErrorArea", "png")
            Dim sChartFileVolume As String = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "ProbErrorVol", "png")

            ' Get the linear units of the DEM for display in the summary
            Dim sDisplayUnits As String = GISDataSourceSharedMethods.GetLinearUnitsAsString(newVisit.TopoData.DEM.LinearUnits, True, 0)
            ' The statistics are built from the raw and thresholded probability histograms written
            ' by CalculateProbabilityDoD.
            Dim StatsData As New StatsDataClass(dod.RawHist, dod.ProbabilityHist)

            ' We need to calculate the propagated error volumetric error
            ' for the specific DoD (probHist or PropHist).
            Dim missingVolError As New VolumetricError(dod.m_sDoDRasterThresholded, sRawPropErrorPath, newVisit.TopoData.DEM.CellSize)
            ' Error volumes come from the thresholded probabilistic DoD and the raw propagated
            ' error raster at the DEM cell size. They are copied into StatsData before the XML and
            ' summary output so that both include them.
            StatsData.ErrorVolumeOfErosion = missingVolError.PMTotalVolumeOfErosion
            StatsData.ErrorVolumeOfDeposition = missingVolError.PMTotalVolumeOfDeposition

            ' Log the values in the RBT results file
            xmlResults.WriteStartElement("site")
            ' The statistics go under a site element inside the open dod element.
            StatsData.OutputSelmeLioResults(xmlResults)
            xmlResults.WriteEndElement()

            ' The area and volume charts use the configured chart width and height.
            histViewer.ExportCharts(StatsData, newVisit.TopoData.DEM.LinearUnits, sChartFileArea, sChartFileVolume, RBTEngine.Config.ChartWidth, RBTEngine.Config.ChartHeight)
            Dim sSummaryPath As String = FileSystem.FileSystem.GetNewSafeFileName(diDoDResult.FullName, "Summary", "xml")
            ExportSummary(StatsData, sDisplayUnits, sExcelTemplates, sSummaryPath)

        Catch ex As Exception
            ' The exception is rethrown with the DoD name, and the throw leaves the method before
            ' budget segregation and the project write.
            Dim e2 As New Exception("Error during change detection.", ex)
            e2.Data.Add("DoD Name", sChgDetName)
            Throw e2
        End Try

        ' Run budget segregation now.
        Dim nRBSCount As Integer = 1
        ' Budget folders are numbered from 1. The counter rises only after a budget completes,
        ' because Continue For skips the increment, so Channel then Tier1 gives M001_CH and
        ' M002_CU1.
        For Each eBS In m_cBudgetSegregations
            ' Create a folder for the method mask/s
            Dim sSymbolLayer As String = ""
            ' Mask inputs go in MethodMasks beside the new DEM, which is inside that visit's
            ' Inputs folder.
            Dim diAnalysisInputFolder As DirectoryInfo = New DirectoryInfo(Path.GetDirectoryName(gcdNewDEM.Source))
            Dim diInputMaskFolder As DirectoryInfo = diAnalysisInputFolder.CreateSubdirectory(m_sInputMaskFolder)

            ' Create a method specific folder to hold the symbolic layers created dynamically for this CD analysis.
            Dim diCDFolder As DirectoryInfo = diDoDResult.CreateSubdirectory("BS")

            ' The "000" format pads the number, so 12 becomes M012.
            Dim sSelmeLioFolder As String = "M" & nRBSCount.ToString("000")
            Dim diBudgetResultsFolder As DirectoryInfo
            Dim sChannelMask As String
            Dim sXMLElement As String

            Select Case eBS

                Case GISCode.SelmeLio.BudgetSegregationTypes.Channel
                    diBudgetResultsFolder = diCDFolder.CreateSubdirectory(sSelmeLioFolder & "_CH")
                    ' GetNewSafeName picks an unused feature class name in MethodMasks, so repeat
                    ' runs do not collide.
                    sChannelMask = VectorDataSource.GetNewSafeName(diInputMaskFolder.FullName, sSelmeLioFolder & "_CH", 0)
                    CreateChannelMask(newVisit, sChannelMask)
                    sXMLElement = "channel_nonchannel"

                Case GISCode.SelmeLio.BudgetSegregationTypes.Tier1ChannelUnits
                    diBudgetResultsFolder = diCDFolder.CreateSubdirectory(sSelmeLioFolder & "_CU1")
                    sChannelMask = VectorDataSource.GetNewSafeName(diInputMaskFolder.FullName, sSelmeLioFolder & "_CU1", 0)
                    CreateChannelUnitMask(newVisit, sChannelMask, GISCode.SelmeLio.BudgetSegregationTypes.Tier1ChannelUnits)
                    sXMLElement = "tier1_channel_units"

                Case GISCode.SelmeLio.BudgetSegregationTypes.Tier2ChannelUnits
                    diBudgetResultsFolder = diCDFolder.CreateSubdirectory(sSelmeLioFolder & "_CU2")
                    sChannelMask = VectorDataSource.GetNewSafeName(diInputMaskFolder.FullName, sSelmeLioFolder & "_CU2", 0)
                    CreateChannelUnitMask(newVisit, sChannelMask, GISCode.SelmeLio.BudgetSegregationTypes.Tier2ChannelUnits)
                    sXMLElement = "tier2_channel_units"

                Case Else
                    Exceptions.UpdateStatus("Warning: Unhandled budget segregation mask type. Skipping", True)
                    Continue For

            End Select

            Exceptions.UpdateStatus("Budget segregation on mask " & sChannelMask, True, 0, RBTEngine.Log)

            ' Create a file to hold this budget segregation's class field and class name
            ' Output the budget segregation class name and the field name
            Dim sCSV As String = Path.Combine(diBudgetResultsFolder.FullName, "ClassLegend.csv")

            ' The budget splits the thresholded probabilistic DoD by the values of the mask field.
            Dim budSeg As New BudgetClass
            budSeg.MaskFilename = sChannelMask
            budSeg.Mask = sChannelMask
            ' Must match the field the mask builders fill, or the segregation finds no classes.
            budSeg.Field = GISCode.SelmeLio.SelmeLioChangeDetection.m_sBudgetMaskField
            budSeg.DoDName = sChgDetName
            budSeg.NewSurveyName = newVisit.Name
            budSeg.OldSurveyName = oldVisit.Name
            budSeg.DODSource = dod.m_sDoDRasterThresholded
            budSeg.RawHistSource = dod.ProbabilityHist

            ' Run the budget segregation and calculate the statistics for each symbol
            xmlResults.WriteStartElement(sXMLElement)
            ' CalculateBudget writes into the element named after the mask type and places its
            ' outputs in the M### folder.
            budSeg.CalculateBudget(sExcelTemplates, diBudgetResultsFolder.FullName, RBTEngine.Config.ChartWidth, RBTEngine.Config.ChartHeight, xmlResults)
            xmlResults.WriteEndElement()

            nRBSCount += 1
        Next

        ' Closes the dod element opened before the DoD calculations.
        xmlResults.WriteEndElement()

        ' Finally write out the GCD file
        Dim sGCDFile As String = Path.Combine(diGCDfolder.FullName, "gcd_project.gcd")
        Dim sGCDTitle As String = "SelmeLio RBT Change Detection Project"
        If Not String.IsNullOrEmpty(sSiteName) Then sGCDTitle = sGCDTitle & " " & sSiteName
        Try
            ' WriteXml writes the whole accumulated project, including rows from earlier calls on
            ' this instance.
            m_gcdProject.WriteXml(sGCDFile)
        Catch ex As Exception
            Dim e2 As New Exception("Error writing the GCD project file to XML", ex)
            e2.Data.Add("XML File", sGCDFile)
            e2.Data.Add("New visit", newVisit.Name)
            e2.Data.Add("Old Visit", oldVisit.Name)
            e2.Data.Add("Site", sSiteName)
            Throw e2
        End Try
    End Sub

    ''' <summary>
    ''' Finds or creates DEM survey rows for both visits and hands them back through the ByRef
    ''' parameters. Survey names are compared without regard to case.
    ''' </summary>
    Private Sub CreateDEMSurveys(ByVal newVisit As Visit, ByVal oldVisit As Visit, ByVal diAnalysisFolder As DirectoryInfo, ByVal gcdProjectRow As ProjectDS.ProjectRow, ByRef newRow As ProjectDS.DEMSurveyRow, ByRef oldRow As ProjectDS.DEMSurveyRow)
        Dim diInputs As DirectoryInfo = diAnalysisFolder.CreateSubdirectory("Inputs")
        Dim diNewInputs As DirectoryInfo
        Dim diOldInputs As DirectoryInfo

        Dim sNewName As String = newVisit.NameForGCD
        Dim sOldName As String = oldVisit.NameForGCD

        ' See if the DEM survey being created already exists within this GCD project.
        For Each aRow In m_gcdProject.DEMSurvey
            ' One row can match at most one side. When both names are equal, only newRow is
            ' assigned by this loop.
            If String.Compare(aRow.Name, sNewName, True) = 0 Then
                newRow = aRow
            ElseIf String.Compare(aRow.Name, sOldName, True) = 0 Then
                oldRow = aRow
            End If
        Next

        ' If the two DEMs already exist then do not go through the trouble 
        ' of creating new surveys
        If TypeOf (newRow) Is ProjectDS.DEMSurveyRow AndAlso TypeOf (oldRow) Is ProjectDS.DEMSurveyRow Then Exit Sub

        ' Create input directories and create input survey names
        diNewInputs = diInputs.CreateSubdirectory(sNewName)
        ' Reached when at least one survey is new. Both DEMs are regenerated into Inputs\<name>,
        ' because the concurrency step produces the pair together.
        Dim sNewDEM As String = Raster.GetNewSafeName(diNewInputs.FullName, "DEM_" & sNewName)
        Dim sNewHS As String = Raster.GetNewSafeName(diNewInputs.FullName, "HS_" & sNewName)

        diOldInputs = diInputs.CreateSubdirectory(sOldName)
        Dim sOldDEM As String = Raster.GetNewSafeName(diOldInputs.FullName, "DEM_" & sOldName)
        Dim sOldHS As String = Raster.GetNewSafeName(diOldInputs.FullName, "HS_" & sOldName)

        ' If either of the two DEMs are missing then we need to clip and 
        ' resample them both and delete both of them if they already exist.
        Try
            ' Writes both DEMs onto a shared grid at the given paths, so the DoD can difference
            ' them cell by cell.
            GCD.Concurrency.ConcurrencyManager.CreateConcurrentAndOrthogonalRasters(newVisit.TopoData.DEM, oldVisit.TopoData.DEM, sNewDEM, sOldDEM)

            ' An existing row only has its Source repointed to the new raster, and no hillshade is
            ' regenerated for it.
            If TypeOf (newRow) Is ProjectDS.DEMSurveyRow Then
                newRow.Source = sNewDEM
            Else
                GP.SpatialAnalyst.SpatialAnalyst.Hillshade(sNewDEM, sNewHS)
                ' A new row also gets a hillshade and takes its cell size and extent from the
                ' visit DEM.
                newRow = m_gcdProject.DEMSurvey.AddDEMSurveyRow(sNewName, sNewDEM, "Total Station", "", "", gcdProjectRow, True, False, "", newVisit.TopoData.DEM.CellSize, newVisit.TopoData.DEM.Left, newVisit.TopoData.DEM.Bottom, newVisit.TopoData.DEM.Right, newVisit.TopoData.DEM.Top, 0, 0, 0, 0, 0, "", 0)
            End If

            If TypeOf (oldRow) Is ProjectDS.DEMSurveyRow Then
                oldRow.Source = sOldDEM
            Else
                GP.SpatialAnalyst.SpatialAnalyst.Hillshade(sOldDEM, sOldHS)
                oldRow = m_gcdProject.DEMSurvey.AddDEMSurveyRow(sOldName, sOldDEM, "Total Station", "", "", gcdProjectRow, True, False, "", oldVisit.TopoData.DEM.CellSize, oldVisit.TopoData.DEM.Left, oldVisit.TopoData.DEM.Bottom, oldVisit.TopoData.DEM.Right, oldVisit.TopoData.DEM.Top, 0, 0, 0, 0, 0, "", 0)
            End If

        Catch ex As Exception
            ' The wrapped error carries the new visit's name and DEM path.
            Dim e2 As New Exception("Error generating change detection DEM survey", ex)
            e2.Data.Add("Visit name", sNewName)
            e2.Data.Add("DEM Path", sNewDEM)
            Throw e2
        End Try
    End Sub

    ''' <summary>
    ''' Creates the propogated uncertainty raster using the slope attribute
    ''' </summary>
    Public Function CreateErrorRaster(ByVal aFISFile As FISRuleSet, ByVal cFISInputs As List(Of FISInputTypes), ByVal gcdSurvey As ProjectDS.DEMSurveyRow, ByVal gTopoPoints As TopoPoints) As ProjectDS.ErrorSurfaceRow

        ' See if the FIS error DoD exists already. If so, return it. 
        Dim sErrorSurfName As String = "FIS_" & gcdSurvey.Name
        Dim gcdErrorSurface As ProjectDS.ErrorSurfaceRow
        ' An error surface counts as existing when it belongs to the same survey and is named
        ' FIS_<survey>, compared without case. The raster is then not rebuilt.
        For Each aSurf As ProjectDS.ErrorSurfaceRow In m_gcdProject.ErrorSurface.Rows
            If aSurf.DEMSurveyID = gcdSurvey.DEMSurveyID AndAlso String.Compare(aSurf.Name, sErrorSurfName, True) = 0 Then
                gcdErrorSurface = aSurf
                Return gcdErrorSurface
            End If
        Next

        ' GP Result holds newly created/found raster path
        Dim sResultRaster As String
        ' Maps FIS input names to raster paths and is handed to CreateFISError.
        Dim htSAMapInputs As New Dictionary(Of String, String)
        Dim gcdSlopeSurface As ProjectDS.AssociatedSurfaceRow = Nothing
        Dim gcdPointDensSurface As ProjectDS.AssociatedSurfaceRow = Nothing

        ' The associated-surface and error-surface folders are created beside the DEM source.
        Dim diAnalysisFolder As New DirectoryInfo(Path.GetDirectoryName(gcdSurvey.Source))
        Dim diAsscSurfFolder As DirectoryInfo = diAnalysisFolder.CreateSubdirectory(m_sAssociatedSurfaceFolder)

        Dim mRaster As New Raster(gcdSurvey.Source)
        ' Every raster created in this method is a TIFF.
        Dim sRasterType As Raster.RasterTypes = Raster.RasterTypes.TIFF

        ' Generate Slope raster. Add its path into Dictionary with FIS rule
        If cFISInputs.Contains(FISInputTypes.Slope) Then
            Dim sSlopeFolder As String = "Slope"
            Dim diAsscSurfSlope As DirectoryInfo = diAsscSurfFolder.CreateSubdirectory(sSlopeFolder)
            sResultRaster = Raster.GetNewSafeName(diAsscSurfSlope.FullName, sRasterType, "SL_" & gcdSurvey.Name)

            ' Slope is computed in degrees from the survey DEM.
            GP.SpatialAnalyst.SpatialAnalyst.Slope(mRaster, sResultRaster, "DEGREE")
            htSAMapInputs.Add("Slope", sResultRaster)

            ' Add new entry to Associated Surface table
            gcdSlopeSurface = Me.m_gcdProject.AssociatedSurface.AddAssociatedSurfaceRow(gcdSurvey, sSlopeFolder, sResultRaster, "Slope Analysis", "")
        End If

        ' Generate Point Density raster. Add its path into Dictionary with FIS rule
        If cFISInputs.Contains(FISInputTypes.PointDensity) Then
            Dim sPtDensityFolder As String = "PointDensity"
            Dim diAsscSurfPtDensity As DirectoryInfo = diAsscSurfFolder.CreateSubdirectory(sPtDensityFolder)
            sResultRaster = Raster.GetNewSafeName(diAsscSurfPtDensity.FullName, sRasterType, "PD_" & gcdSurvey.Name)

            ' Point density uses a circular kernel whose radius comes from the config, in map
            ' units, so a radius of 5 gives "Circle 5 Map". The DEM raster sets the output grid.
            GP.SpatialAnalyst.SpatialAnalyst.PointDensity(gTopoPoints, mRaster, sResultRaster, "Circle " + RBTEngine.Config.ErrorRasterPointDensityKernel.ToString + " Map", "SQUARE_METERS", "NONE")
            htSAMapInputs.Add("PointDensity", sResultRaster)

            ' Add new entry to Associated Surface table
            gcdPointDensSurface = Me.m_gcdProject.AssociatedSurface.AddAssociatedSurfaceRow(gcdSurvey, sPtDensityFolder, sResultRaster, "Point Density", "")
        End If

        ' Create Error Surface folder
        Dim diSurfErrorFolder As DirectoryInfo = diAnalysisFolder.CreateSubdirectory(m_sErrorSurfaces)
        Dim diSurfError As DirectoryInfo = diSurfErrorFolder.CreateSubdirectory(sErrorSurfName)
        Dim sRasterFileName As String = Raster.GetNewSafeName(diSurfError.FullName, sRasterType, sErrorSurfName)
        ' Builds the error raster at sRasterFileName from the input rasters collected in the
        ' dictionary.
        SelmeLioErrorCalculation.CreateFISError(aFISFile, htSAMapInputs, sRasterFileName)

        ' Add new entry to Error Surface table
        gcdErrorSurface = Me.m_gcdProject.ErrorSurface.AddErrorSurfaceRow(sErrorSurfName, "Single Error Raster", sRasterFileName, gcdSurvey)

        ' link slope raster to predefined error surface
        If cFISInputs.Contains(FISInputTypes.Slope) AndAlso Not gcdSlopeSurface Is Nothing Then
            ' Links the FIS input name to its associated-surface row, so the project records which
            ' raster fed the error surface.
            Me.m_gcdProject.FISInputs.AddFISInputsRow(gcdErrorSurface, "Slope", gcdSlopeSurface.Name, "")
        End If

        If cFISInputs.Contains(FISInputTypes.PointDensity) AndAlso Not gcdPointDensSurface Is Nothing Then
            Me.m_gcdProject.FISInputs.AddFISInputsRow(gcdErrorSurface, "PointDensity", gcdPointDensSurface.Name, "")
        End If

        ' The returned row's Source is the error raster path that both DoDs use.
        Return gcdErrorSurface
    End Function

    ''' <summary>
    ''' Fills SummaryTemplate.xml placeholders with the DoD statistics and writes the result to
    ''' sSummaryPath.
    ''' </summary>
    Private Sub ExportSummary(ByVal StatsData As GCD.StatsDataClass, ByVal DisplayUnits As String, ByVal sTemplatesFolder As String, ByVal sSummaryPath As String)
        ' Open the template file
        Dim sTemplatePath As String = Path.Combine(sTemplatesFolder, "SummaryTemplate.xml")
        ' A missing template throws before anything is read or written.
        If Not File.Exists(sTemplatePath) Then
            Throw New Exception("Could not find required template '" & sTemplatePath & "'")
        End If
        Dim srTemplate As StreamReader
        Try
            ' An IOException, such as a locked file, gets a UIMessage with the path trimmed to 80
            ' characters and is rethrown.
            srTemplate = New StreamReader(sTemplatePath)
        Catch ex As IO.IOException
            Dim Filename As String = FileSystem.FileSystem.TrimFilename(sTemplatePath, 80)
            ex.Data("UIMessage") = "Could not access the file '" & Filename & "' because it is being used by another program."
            Throw ex
        End Try
        ' The whole template is read into memory and the reader closed before any replacement.
        Dim sTemplate As String = srTemplate.ReadToEnd
        srTemplate.Close()

        Dim sbContent As New StringBuilder(sTemplate)
        ' Replace swaps every occurrence, and placeholders absent from the template are ignored.
        ' Numeric values are converted to text using the current culture.
        sbContent.Replace("[LinearUnits]", DisplayUnits)
        sbContent.Replace("[TotalAreaOfErosionRaw]", StatsData.TotalAreaOfErosionRaw)
        sbContent.Replace("[TotalAreaOfErosionThresholded]", StatsData.TotalAreaOfErosionThresholded)
        sbContent.Replace("[TotalAreaOfDepositionRaw]", StatsData.TotalAreaOfDepositionRaw)
        sbContent.Replace("[TotalAreaOfDepositionThresholded]", StatsData.TotalAreaOfDepositionThresholded)
        sbContent.Replace("[TotalVolumeOfErosionRaw]", StatsData.TotalVolumeOfErosionRaw)
        sbContent.Replace("[TotalVolumeOfErosionThresholded]", StatsData.TotalVolumeOfErosionThresholded)
        sbContent.Replace("[TotalVolumeOfDepositionRaw]", StatsData.TotalVolumeOfDepositionRaw)
        sbContent.Replace("[TotalVolumeOfDepositionThresholded]", StatsData.TotalVolumeOfDepositionThresholded)
        sbContent.Replace("[TotalRawVolumeOfDifference]", StatsData.TotalRawVolumeOfDifference)
        sbContent.Replace("[TotalThresholdedVolumeOfDifference]", StatsData.TotalThresholdedVolumeOfDifference)
        sbContent.Replace("[TotalRawNetVolumeDifference]", StatsData.TotalRawNetVolumeDifference)
        sbContent.Replace("[TotalThresholdedNetVolumeDifference]", StatsData.TotalThresholdedNetVolumeDifference)
        ' Fractions are scaled to whole percentages, so 0.347 becomes 34.7 and then 35. Math.Round
        ' rounds exact halves to the even neighbour.
        sbContent.Replace("[RawPercentErosion]", Math.Round(StatsData.RawPercentErosion * 100))
        sbContent.Replace("[ThresholdedPercentErosion]", Math.Round(StatsData.ThresholdedPercentErosion * 100))
        sbContent.Replace("[RawPercentDeposition]", Math.Round(StatsData.RawPercentDeposition * 100))
        sbContent.Replace("[ThresholdedPercentDeposition]", Math.Round(StatsData.ThresholdedPercentDeposition * 100))
        sbContent.Replace("[RawPercentImbalance]", Math.Round(StatsData.RawPercentImbalance * 100))
        sbContent.Replace("[ThresholdedPercentImbalance]", Math.Round(StatsData.ThresholdedPercentImbalance * 100))

        ' write the uncertainty values
        sbContent.Replace("[ErrorVolumeOfErosion]", StatsData.m_fErrorVolumeOfErosion)
        ' These error volumes are the ones VolumetricError set in ChangeDetection.
        sbContent.Replace("[ErrorVolumeOfDeposition]", StatsData.m_fErrorVolumeOfDeposition)
        sbContent.Replace("[ErrorVolumeOfDifference]", StatsData.ErrorVolumeOfDifference)
        sbContent.Replace("[ErrorNetVolumeOfDifference]", StatsData.ErrorNetVolumeOfDifference)

        ' Write the string to the template copy
        Dim sw As New StreamWriter(sSummaryPath)
        ' The StreamWriter overwrites any file at the path, which ChangeDetection chose as an
        ' unused name.
        sw.Write(sbContent)
        sw.Close()

    End Sub
End Class
End Namespace
