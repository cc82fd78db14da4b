Imports ESRI.ArcGIS.Framework
Imports GCDPluggin.GISCode.GCD
Imports GCDPluggin.GISCode.GCD.GCDProject

''' <summary>
''' The fixture runs on a single-threaded apartment thread for the forms and ArcMap objects its
''' tests create and drive.
''' </summary>
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class DoDTests

    ''' <summary>
    ''' Created once for the whole fixture and shared by every test, while each test gets its own
    ''' project and folder.
    ''' </summary>
    Private m_app As MxApplication
    ''' <summary>
    ''' A new folder for each test, holding that test's project, grids, rasters and histogram files.
    ''' </summary>
    Private m_sFolder As String

    ' New minus old: erosion 0.2, 1.0, 0.05 (volume 1.25 on 3 cells of area 1), deposition 0.5, 0.05,
    ' 0.3, 0.15, 2.0 (volume 3.0 on 5 cells), one cell unchanged.
    Private Shared ReadOnly Change As Double()() = {New Double() {0.5, -0.2, 0.05}, New Double() {-1.0, 0.3, 0.0}, New Double() {0.15, -0.05, 2.0}}

    ''' <summary>
    ''' TestHost.Install runs before the first MxApplication is made.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub StartArcMap()
        TestHost.Install()
        m_app = New MxApplication()
    End Sub

    <SetUp>
    Public Sub NewProject()
        m_sFolder = TestHost.NewFolder()
        ' Each test starts from an empty project in its own folder, so rows and layers from one
        ' test never meet another.
        ProjectManager.CreateProject(Path.Combine(m_sFolder, "p.gcd"), "p", "", m_sFolder)
    End Sub

    <TearDown>
    Public Sub CloseProject()
        ' Closing through the extension ends the project that NewProject opened before the next
        ' test creates its own.
        GCDExtension.GetGCDExtension(m_app).CloseCurrentProject()
    End Sub

    Private Function Grid(ByVal sName As String, ByVal f As Func(Of Double, Double)) As String
        ' Each grid is 3 by 3 with origin 0,0 and cell size 1, so a cell's area is 1 and its
        ' volume is its absolute change; f maps each entry of Change to that grid's value.
        Return TestHost.WriteGrid(Path.Combine(m_sFolder, sName & ".asc"), 0, 0, 1, Change.Select(Function(row) row.Select(f).ToArray()).ToArray())
    End Function

    ''' <summary>The old DEM (10 everywhere), the new DEM and their uniform error surfaces (0.4 and 0.3: 0.5 propagated).</summary>
    Private Function AddSurveys() As UncertaintyAnalysisClass
        Dim ds As ProjectDS = ProjectManager.ds
        Dim oldRow = ds.DEMSurvey.AddDEMSurveyRow("old", Grid("old", Function(dz) 10), "GPS", "", "", ds.Project(0), True, False, "", 1, 0, 0, 3, 3, 0, 0, 3, 3, "", "", 1)
        ' The new DEM is 10 plus the change, so new minus old gives back Change exactly.
        Dim newRow = ds.DEMSurvey.AddDEMSurveyRow("new", Grid("new", Function(dz) 10 + dz), "GPS", "", "", ds.Project(0), True, False, "", 1, 0, 0, 3, 3, 0, 0, 3, 3, "", "", 1)
        ds.ErrorSurface.AddErrorSurfaceRow("e", "Uniform Error", Grid("eold", Function(dz) 0.4), oldRow)
        ds.ErrorSurface.AddErrorSurfaceRow("e", "Uniform Error", Grid("enew", Function(dz) 0.3), newRow)
        Return New UncertaintyAnalysisClass With {.newSurvey = newRow.Source, .oldSurvey = oldRow.Source, .newError = Path.Combine(m_sFolder, "enew.asc"), .oldError = Path.Combine(m_sFolder, "eold.asc"),
            .m_sDoDRasterRaw = Path.Combine(m_sFolder, "raw.tif"), .m_sDoDRasterThresholded = Path.Combine(m_sFolder, "thr.tif"), .RawHist = Path.Combine(m_sFolder, "raw.csv"), .ProbabilityHist = Path.Combine(m_sFolder, "thr.csv")}
    End Function

    ''' <summary>
    ''' Rounding to 6 decimals lets sums such as 0.5 + 0.3 + 2.0 compare exactly with the expected
    ''' literals.
    ''' </summary>
    Private Shared Function Totals(ByVal dod As UncertaintyAnalysisClass) As Double()
        Dim stats As New StatsDataClass(dod.RawHist, dod.ProbabilityHist)
        Return New Double() {stats.TotalVolumeOfErosionRaw, stats.TotalVolumeOfDepositionRaw, stats.TotalVolumeOfErosionThresholded, stats.TotalVolumeOfDepositionThresholded, stats.TotalAreaOfErosionThresholded, stats.TotalAreaOfDepositionThresholded}.Select(Function(f) Math.Round(f, 6)).ToArray()
    End Function

    <Test>
    Public Sub PanelRunsAMinimumLevelOfDetectionAndRecordsIt()
        AddSurveys()
        Using main As New MainForm(m_app)
            main.Show()
            ' The panel is opened by its class id, as ArcMap would, and then found among the
            ' docked controls.
            m_app.GetDockableWindow(New ESRI.ArcGIS.esriSystem.UID With {.Value = "{" & DoDDockableWindow.ClassId & "}"}).Show(True)
            Dim panel As DoDDockableWindow = m_app.DockableControls.OfType(Of DoDDockableWindow).Single()
            panel.cboNewDEM.SelectedItem = "new"
            panel.cboOldDEM.SelectedItem = "old"
            panel.cboMethod.SelectedIndex = DoDTypes.MinimumLevelofDetection
            panel.numThreshold.Value = 0.25D
            panel.btnRun.PerformClick()
            ' With a 0.25 threshold only the -1.0 cell survives as erosion, so the results list
            ' volume 1.25 raw and 1 thresholded.
            StringAssert.Contains("Volume erosion   1.25     1", panel.txtResults.Text)
        End Using

        Dim unc As ProjectDS.UncertaintyPropertiesRow = ProjectManager.ds.UncertaintyProperties.Single()
        Assert.AreEqual({"new_old", "new", "old"}, {unc.DoDTableRow.Name, unc.DoDTableRow.NewSurveyName, unc.DoDTableRow.OldSurveyName})
        Assert.IsTrue(unc.TypeElevation)
        Dim stats As New StatsDataClass(unc.RawHistogramSource, unc.HistogramSource)
        ' Raw net is 3.0 - 1.25 = 1.75; thresholded total is 1.0 erosion plus 0.5 + 0.3 + 2.0
        ' deposition = 3.8.
        Assert.AreEqual({1.75, 3.8}, {stats.TotalRawNetVolumeDifference, stats.TotalThresholdedVolumeOfDifference}.Select(Function(f) Math.Round(f, 6)))
        Assert.Contains("new_old", m_app.Layers)
        StringAssert.Contains(Path.Combine(m_sFolder, "Analyses", "CD", "new_old"), unc.LayerSource)
    End Sub

    <Test>
    Public Sub EachMethodKeepsTheChangeItShould()
        Dim dod As UncertaintyAnalysisClass = AddSurveys()
        dod.CalculateMinLoDDoD(0.25)
        ' At 0.25 the kept changes are -1.0 (erosion area 1) and 0.5, 0.3, 2.0 (deposition 2.8 on
        ' area 3); raw totals stay 1.25 and 3.0.
        Assert.AreEqual({1.25, 3.0, 1.0, 2.8, 1.0, 3.0}, Totals(dod))

        ' Propagated error 0.5: a change of exactly 0.5 is not kept.
        dod.CalculatePropogatedDoD(dod.newSurvey, dod.oldSurvey, dod.newError, dod.oldError, dod.m_sDoDRasterThresholded, Path.Combine(m_sFolder, "prop.tif"), dod.RawHist, dod.ProbabilityHist)
        ' Only the 2.0 deposition and the -1.0 erosion exceed the propagated 0.5, giving area 1
        ' each.
        Assert.AreEqual({1.25, 3.0, 1.0, 2.0, 1.0, 1.0}, Totals(dod))
        ' The propagated error raster holds sqrt(0.4² + 0.3²) = 0.5 in each cell, checked here on
        ' the first.
        Assert.AreEqual(0.5, New GISCode.GISDataStructures.Raster(Path.Combine(m_sFolder, "prop.tif")).ReadValues()(0), 0.000001)

        ' At 0.6 confidence t = 1 (p 0.68) passes and t = 0.6 (p 0.45) does not.
        dod.m_fProbability = 0.6
        ' Runs on the surveys and error files already set on dod; t = dz / 0.5, so 0.5, -1.0 and
        ' 2.0 pass and the rest fail, giving deposition 2.5 on 2 cells.
        dod.CalculateProbabilityDoD()
        Assert.AreEqual({1.25, 3.0, 1.0, 2.5, 1.0, 2.0}, Totals(dod))
    End Sub

    <Test>
    Public Sub ProbabilityOfChangeAndItsSpatialCoherence()
        ' A t of -1.96 gives 0.95, so the sign of the change does not matter; 0.5 over 0.5 is t =
        ' 1, giving 0.6827, and NaN stays NaN.
        Assert.AreEqual(0.95, UncertaintyAnalysisClass.ProbabilityOfChange(-1.96, 1), 0.0001)
        Assert.AreEqual(0.6827, UncertaintyAnalysisClass.ProbabilityOfChange(0.5, 0.5), 0.0001)
        Assert.IsNaN(UncertaintyAnalysisClass.ProbabilityOfChange(Double.NaN, 1))

        ' The centre's deposition stands among erosion (1 cell of 9 alike): its 0.8 falls to
        ' 0.8 (1/9) / (0.8 (1/9) + 0.2 (8/9)) = 1/3; a corner with 3 of 4 alike rises to 0.923.
        Dim raw As Double() = {-1, -1, -1, -1, 1, -1, -1, -1, -1}
        ' The window around each cell includes the cell itself and is cut at the grid's edge, so a
        ' corner sees 4 cells.
        Dim updated As Double() = UncertaintyAnalysisClass.UpdateBySpatialCoherence(Enumerable.Repeat(0.8, 9).ToArray(), raw, 3, 3)
        Assert.AreEqual(1 / 3, updated(4), 0.000001)
        Assert.AreEqual(0.8 * 0.75 / (0.8 * 0.75 + 0.2 * 0.25), updated(0), 0.000001)
    End Sub

    <Test>
    Public Sub StatsFromAHistogram()
        Dim sRaw As String = Path.Combine(m_sFolder, "raw.csv")
        Dim sThr As String = Path.Combine(m_sFolder, "thr.csv")
        ' Raw table: erosion area 4 and volume 2, deposition area 2 + 1 = 3 and volume 1 + 1.5 =
        ' 2.5, so the total is 4.5 and the net is 0.5.
        File.WriteAllText(sRaw, "Elevation Change,Area Erosion,Area Deposition,Volume Erosion,Volume Deposition" & vbLf & "-0.5,4,0,2,0" & vbLf & "0.5,0,2,0,1" & vbLf & "1.5,0,1,0,1.5" & vbLf)
        File.WriteAllText(sThr, "Elevation Change,Area Erosion,Area Deposition,Volume Erosion,Volume Deposition" & vbLf & "-0.5,1,0,0.5,0" & vbLf & "1.5,0,1,0,1.5" & vbLf)
        Dim stats As New StatsDataClass(sRaw, sThr)
        Assert.AreEqual({4.0, 3.0, 2.0, 2.5, 4.5, 0.5}, {stats.TotalAreaOfErosionRaw, stats.TotalAreaOfDepositionRaw, stats.TotalVolumeOfErosionRaw, stats.TotalVolumeOfDepositionRaw, stats.TotalRawVolumeOfDifference, stats.TotalRawNetVolumeDifference})
        ' The thresholded table holds erosion volume 0.5 and deposition volume 1.5, which are 0.25
        ' and 0.75 of its 2.0 total.
        Assert.AreEqual({0.25, 0.75, 0.5}, {stats.ThresholdedPercentErosion, stats.ThresholdedPercentDeposition, stats.ThresholdedPercentImbalance})
        stats.ErrorVolumeOfErosion = 0.3
        stats.ErrorVolumeOfDeposition = 0.4
        ' The error volume of difference is 0.3 + 0.4 = 0.7, while the expected net of 0.5 fits
        ' sqrt(0.3² + 0.4²).
        Assert.AreEqual({0.7, 0.5}, {stats.ErrorVolumeOfDifference, stats.ErrorNetVolumeOfDifference}.Select(Function(f) Math.Round(f, 6)))
    End Sub

    <Test>
    Public Sub PanelCommandRefusesWithoutSpatialAnalystAndShowsThePanelsState()
        Dim cmd As New DoDPanelCmd()
        cmd.OnCreate(m_app)
        Assert.IsTrue(cmd.Enabled)
        ' TestHost.CloseMessages returns the messages that clicking raised; without Spatial
        ' Analyst the only one is the refusal, and the panel stays hidden.
        Assert.AreEqual({GCDPluggin.My.Resources.SpatialAnalystUnavailable}, TestHost.CloseMessages(AddressOf cmd.OnClick))
        Assert.IsFalse(cmd.Checked)

        m_app.GetDockableWindow(New ESRI.ArcGIS.esriSystem.UID With {.Value = "{" & DoDDockableWindow.ClassId & "}"}).Show(True)
        ' Checked follows whether the panel is showing, even when it was opened outside the
        ' command.
        Assert.IsTrue(cmd.Checked)
        GCDExtension.GetGCDExtension(m_app).CloseCurrentProject()
        Assert.IsFalse(cmd.Checked, "closing the project hides the panel")
        ' With no project open the command is disabled.
        Assert.IsFalse(cmd.Enabled)
    End Sub

End Class
